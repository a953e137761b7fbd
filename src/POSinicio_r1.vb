''' <summary>
''' Prepares a run by reading the tool and wheel settings from Invo and the diameters from Folha1
''' into shared variables, opening the DXF, and computing the flank point at DE1 as element 0 of
''' DF1, XF1 and YF1. That point, moved by the corner-radius offset, places eight approach and
''' retract points before the profile is drawn.
''' </summary>
Module POSinicio_r1
    Public Sub Pospini_1()

        diamtexto = ""
        diamtextoF2 = ""
        EixoB_hel = Invo.EixoB_helc.Text
        Compr_roda = Invo.Compr_rodac.Text
        Dferr = Invo.Dferrc.Text
        Rcferr = Invo.Rcferrc.Text
        DLRF = Dferr / 2
        'angulo da ferramenta - angulo de saida da ferramenta no flanco oposto
        AFferr = 0
        AFferrrad = 0
        Dlimusi = CDbl(Invo.Dlimusic.Text)

        'apaga txt anterior
        Clipboard.Clear()

        ' CreateText replaces any earlier file of the same name; Pospfimprograma_1 closes the
        ' ENTITIES section opened here.
        Using sw_1 As IO.StreamWriter = IO.File.CreateText(caminho + nomearq + "_invo.DXF")

            'cabecalho do DXF

            sw_1.WriteLine("0")
            sw_1.WriteLine("SECTION")
            sw_1.WriteLine("2")
            sw_1.WriteLine("ENTITIES")

        End Using

        'Formatar flanco decimal
        DE1 = Folha1.DE1c.Text
        DE2 = Folha1.DE2c.Text
        DI1 = Folha1.DI1c.Text
        DI2 = Folha1.DI2c.Text

        DF1(0) = DE1
        DF2(0) = DE2
        ' Diameter drop per division, which Pospmeio_1 applies: DE1 = 100, DI1 = 80 and DivFU = 10
        ' give 2 per step.
        deltaY1 = (DE1 - DI1) / DivFU
        deltaY2 = (DE2 - DI2) / DivFU
        diamtexto = diamtexto & "( Dados da roda flanco 1 )" & Environment.NewLine
        diamtextoF2 = diamtextoF2 & "( Dados da roda flanco 2 )" & Environment.NewLine
        cosalfae1 = DB1 / DF1(0)
        alfae1rad = Math.Acos(cosalfae1)
        evoalfae1 = Math.Tan(alfae1rad) - alfae1rad
        'calcular angulo de pressão na espessura da base
        BetaK1rad = Math.Atan(Math.Tan(Betarad) * (DF1(0) / DP1))
        evoBetaK1 = Math.Tan(BetaK1rad) - BetaK1rad

        ' Half the angular tooth thickness at the reference circle, (pi + 4*X1*tan
        ' Alfarad)/(2*Z1), plus evoapf minus the involute here; X1 = 0 and Z1 = 20 give about
        ' 0.0785 rad before the involute terms.
        phiK1rad = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evoalfae1
        XF1(0) = DF1(0) * (Math.Sin(phiK1rad * Math.Pow(Math.Cos(BetaK1rad), 3)) / Math.Pow(Math.Cos(BetaK1rad), 2)) / 2
        YF1(0) = DF1(0) * Math.Cos(phiK1rad) / 2
        phiK1 = phiK1rad * 180 / Math.PI
        alphae1 = alfae1rad * 180 / Math.PI
        alfainiCrad = phiK1rad
        p1dx = YF1(0)
        p1dy = XF1(0)
        angdf = alfae1rad
        'para chamar subrotina da fora neste programa
        df11 = Dferr
        af11 = Invo.Lferrc.Text
        corsimu = 4
        raioponto = Math.Sqrt(Math.Pow(XF1(0), 2) + Math.Pow(YF1(0), 2))
        ainivert = Math.Atan(XF1(0) / YF1(0))
        ' Reduces to alfae1rad - AFferrrad, and AFferrrad is zero, so the point is rotated to the
        ' pressure angle; with Rcferr = 0, XC and YC are zero too.
        afinal = Math.PI / 2 - (Math.PI / 2 - alfae1rad) - AFferrrad
        XCR = Rcferr * Math.Sin(afinal - phiK1rad - AFferrrad)
        YCR = Rcferr * Math.Cos(afinal - phiK1rad - AFferrrad)
        XC = XCR - Rcferr
        YC = YCR - Rcferr

        ' nova geometria
        XF1(0) = Math.Cos(afinal) * raioponto + XC
        YF1(0) = Math.Sin(afinal) * raioponto + YC
        xx1 = XF1(0)
        yy1 = YF1(0)
        ' Val reads only a period as the decimal separator, so a comma from a comma-locale
        ' conversion is replaced first.
        xx1 = Val(Replace(xx1, ",", "."))
        yy1 = Val(Replace(yy1, ",", "."))

        'Pontos para simular o movimento de entrada e saida da roda
        passo_usi = Invo.Passo_usic.Text
        Sobre_corte = Invo.Sobre_cortec.Text
        Distseg = Invo.Distsegc.Text
        Zini_ABS = Invo.Zinic.Text

        Zini = Zini_ABS - passo_usi
        'movimento para o rasgo
        Zini_rasgo = Zini_ABS + Sobre_corte

        ' Points 1 to 4 stand clear on +X and points 5 to 8 mirror them on -X: DE1 = 100, Dferr =
        ' 20 and Distseg = 5 give X = 65. Points 3 and 7 get no Y here.
        ponto1x = DE1 / 2 + DLRF + Distseg
        ponto1y = DE1 / 2 + Distseg
        ponto1z = Zini

        ponto2x = DE1 / 2 + DLRF + Distseg
        ponto2y = yy1
        ponto2z = Zini

        ponto3x = DE1 / 2 + DLRF + Distseg
        ponto3z = Zini

        ponto4x = DE1 / 2 + DLRF + Distseg
        ponto4y = DE1 / 2 + Distseg
        ponto4z = Zini

        'parte de tras o programa
        ponto5x = -(DE1 / 2) - DLRF - Distseg
        ponto5y = DE1 / 2 + Distseg
        ponto5z = Zini

        ponto6x = -(DE1 / 2) - DLRF - Distseg
        ponto6y = yy1
        ponto6z = Zini

        ponto7x = -(DE1 / 2) - DLRF - Distseg
        ponto7z = Zini

        ponto8x = -(DE1 / 2) - DLRF - Distseg
        ponto8y = DE1 / 2 + Distseg
        ponto8z = Zini

        Call Desenha_perfil_roda1_1.Des_perfil_RD1_1()

    End Sub
    
End Module
