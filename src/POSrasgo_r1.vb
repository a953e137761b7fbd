''' <summary>
''' Computes the central slot point at diameter Dlimusic with the flank formulas, but with the
''' pressure angle taken just outside the base circle. It then applies the helix correction, the
''' Alinhape choice and the corner-radius offset, and resets the fundo text blocks that
''' Pospfimprograma_1 inserts.
''' </summary>
Module POSrasgo_r1

    Public Sub Pospras_1()

        Drasgocentral = Invo.Dlimusic.Text

        ' DB1 + 0.005 keeps the cosine just under 1, so the angle and its involute are only
        ' slightly above zero.
        cosalfae1 = DB1 / (DB1 + 0.005)

        alfae1rad = Math.Acos(cosalfae1)

        evoalfae1 = Math.Tan(alfae1rad) - alfae1rad

        'calcular angulo de pressão na espessura da base
        BetaK1rad = Math.Atan(Math.Tan(Betarad) * (Drasgocentral / DP1))

        evoBetaK1 = Math.Tan(BetaK1rad) - BetaK1rad

        phiK1radrasgo = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evoalfae1
        XF1central = Drasgocentral * (Math.Sin(phiK1radrasgo * Math.Pow(Math.Cos(BetaK1rad), 3)) / Math.Pow(Math.Cos(BetaK1rad), 2)) / 2

        YF1central = Drasgocentral * Math.Cos(phiK1radrasgo) / 2

        'tratamento do angulo de hélice
        XF1central = XF1central / Math.Cos(EixoB_hel * Math.PI / 180)

        phiK1rasgo = phiK1radrasgo * 180 / Math.PI
        alphae1 = alfae1rad * 180 / Math.PI
        alfainiCrad = phiK1radrasgo
        p1dy = XF1central

        df11 = Dferr
        af11 = Invo.Lferrc.Text
        corsimu = 6

        yy1incli = XF1central



        raioponto2 = Math.Sqrt(Math.Pow(XF1central, 2) + Math.Pow(YF1central, 2))
        ainivert2 = Math.Atan(XF1central / YF1central)
        afinal2 = Math.PI / 2 - (Math.PI / 2 - alfae1rad) - AFferrrad
        '---------------------
        If Alinhape = 2 Then
            ' With Alinhape = 2, p1dy is reduced by sin(ainivert2) times the height of YF1central
            ' above DUI / 2.
            Dim hh As Double = Math.Sin(ainivert2) * (YF1central - DUI / 2)
            p1dy = p1dy - hh
        End If
        XCR = Rcferr * Math.Sin(afinal2 - phiK1radrasgo - AFferrrad)
        YCR = Rcferr * Math.Cos(afinal2 - phiK1radrasgo - AFferrrad)
        XC = XCR - Rcferr
        YC = YCR - Rcferr

        '---------------------
        AngAtualcentral = Math.Atan(XF1central / YF1central) * 180 / Math.PI


        ' nova geometria

        XF1central = Math.Cos(ainivert2) * raioponto2 + XC
        ' The point keeps its own polar angle ainivert2 here, unlike Pospini_1 and Pospmeio_1,
        ' which rotate it to afinal.
        YF1central = Math.Sin(ainivert2) * raioponto2 + YC

        ' Any Alinhape other than 1 or 2 leaves yy1central at its previous value.
        If Alinhape = 2 Then yy1central = 0
        If Alinhape = 1 Then
            AngAtualcentral = 0
            yy1central = YF1central
        End If

        xx1central = XF1central

        'conversao de virgula para ponto
        xx1central = Val(Replace(xx1central, ",", "."))
        yy1central = Val(Replace(yy1central, ",", "."))

        fundotexto = ""
        fundotextoF2 = ""

    End Sub
End Module
