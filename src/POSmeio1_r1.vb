''' <summary>
''' Computes the flank point for step deltav1, set by the caller, using the same tooth and
''' corner-offset math as Pospini_1, plus X divided by the cosine of the B-axis helix angle. It then
''' converts that point into a rotation angle in degrees. AngAnterior carries the previous call's
''' angle, so calls must come in step order.
''' </summary>
Module POSmeio1_r1
    Public Sub Pospmeio_1()

        DF1(deltav1) = DF1(0) - deltaY1 * deltav1
        ' Clamped at Dlimusi: DF1(0) = 100, deltaY1 = 2 and deltav1 = 12 give 76, which becomes 78
        ' when Dlimusi is 78, and errdb1 is raised.
        If DF1(deltav1) < Dlimusi Then
            DF1(deltav1) = Dlimusi
            errdb1 = 1
        End If
        cosalfae1 = DB1 / DF1(deltav1)
        alfae1rad = Math.Acos(cosalfae1)
        evoalfae1 = Math.Tan(alfae1rad) - alfae1rad
        BetaK1rad = Math.Atan(Math.Tan(Betarad) * (DF1(deltav1) / DP1))

        evoBetaK1 = Math.Tan(BetaK1rad) - BetaK1rad

        phiK1rad = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evoalfae1
        XF1(deltav1) = DF1(deltav1) * (Math.Sin(phiK1rad * Math.Pow(Math.Cos(BetaK1rad), 3)) / Math.Pow(Math.Cos(BetaK1rad), 2)) / 2

        YF1(deltav1) = DF1(deltav1) * Math.Cos(phiK1rad) / 2
        'tratamento do angulo de hélice

        XF1(deltav1) = XF1(deltav1) / Math.Cos(EixoB_hel * Math.PI / 180)

        ' Kept before the corner offset, because Pospmeio_3 rebuilds its closing point from these
        ' values.
        Xrasgocentral = XF1(deltav1)
        Yrasgocentral = YF1(deltav1)

        p1dx = YF1(deltav1)
        p1dy = XF1(deltav1)

        'para chamar subrotina da fora neste programa
        df11 = Dferr
        af11 = Invo.Lferrc.Text
        corsimu = 4

        raioponto = Math.Sqrt(Math.Pow(XF1(deltav1), 2) + Math.Pow(YF1(deltav1), 2))
        ainivert = Math.Atan(XF1(deltav1) / YF1(deltav1))

        afinal = Math.PI / 2 - (Math.PI / 2 - alfae1rad) - AFferrrad
        XCR = Rcferr * Math.Sin(afinal - phiK1rad - AFferrrad)
        YCR = Rcferr * Math.Cos(afinal - phiK1rad - AFferrrad)
        XC = XCR - Rcferr
        YC = YCR - Rcferr

        ' nova geometria
        XF1(deltav1) = Math.Cos(afinal) * raioponto + XC
        YF1(deltav1) = Math.Sin(afinal) * raioponto + YC

        'Enviar para ficheiro versão1 - sem alterar formato para o utilizador
        Folha1.virg.Text = XF1(deltav1)
        xx1 = Val(Replace(Folha1.virg.Text, ",", "."))
        Folha1.virg.Text = YF1(deltav1)
        yy1 = Val(Replace(Folha1.virg.Text, ",", "."))

        '   Envio para o ficheiro dos pontos calculados  para gravar em DXF
        phiK1 = phiK1rad * 180 / Math.PI
        alphae1 = alfae1rad * 180 / Math.PI
        alfainiCrad = phiK1rad
        AngAtual(deltav1) = afinal - phiK1rad - AFferrrad
        'transforma em angulo de helice
        AngAtual(deltav1) = AngAtual(deltav1) / Math.Cos(EixoB_hel * Math.PI / 180) * 180 / Math.PI
        angatualinc = AngAnterior
        AngAnterior = AngAtual(deltav1)
        ' angdf keeps the absolute angle in radians, taken before any incremental subtraction.
        angdf = AngAtual(deltav1) * Math.PI / 180
        ' Incremental mode stores the change from the previous step: 30 then 32 degrees gives 2.
        If Invo.IncrementalOPT.Checked Then AngAtual(deltav1) = AngAtual(deltav1) - angatualinc

    End Sub
End Module
