''' <summary>
''' Builds, as text, a CNC program for a Variaxis J300 that machines a toothed wheel's central slot
''' and both tooth flanks. Settings come from the Invo form and from module-level variables. It
''' first clamps the machining diameter to the base diameter and picks the rotary-axis words that
''' every motion block uses. Inside the Try, the header string holds the main program and the N20
''' length-pass subprogram. The routine then appends the N100 central-slot blocks and the N200 flank
''' blocks to separate accumulators for flank 1 and flank 2, and the POS* routines are called
''' between these steps. An IOException ends generation with a message about an open DXF file.
''' </summary>
Module MazakVariaxisJ300_r1
    Public Sub MazakVariaxis_2()
        MsgBox("Usando Variaxis J300")
        ' RadioButton1 chooses whether DB1 or DB2 is the lower bound. A smaller entered diameter
        ' is replaced by that bound, formatted to casa decimals, and the user is warned.
        If Invo.RadioButton1.Checked Then
            If Invo.Dlimusic.Text < DB1 Then
                Invo.Dlimusic.Text = FormatNumber(DB1, casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        Else
            If Invo.Dlimusic.Text < DB2 Then
                Invo.Dlimusic.Text = FormatNumber(DB2, casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        End If

        ' DivFU is the step count of the flank loop below and the AngAtual index that holds the
        ' central-slot angle.
        DivFU = Invo.Ndivusic.Text

        ' EixoNome is written before every angle. In incremental mode it opens IC(, which prts
        ' closes. Inverting adds a minus inside IC(, so an inverted incremental B at 12 is written
        ' as " B=IC(-12.000)". EixoABS keeps the plain form.
        If Invo.EixoA.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " A"
                    EixoABS = " A"
                Else
                    EixoNome = " A=IC("
                    EixoABS = " A"
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " -A"
                    EixoABS = " -A"
                Else
                    EixoNome = " A=IC(-"
                    EixoABS = " -A"
                End If
            End If
        End If

        If Invo.EixoB.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " B"
                    EixoABS = " B"
                Else
                    EixoNome = " B=IC("
                    EixoABS = " B"
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " -B"
                    EixoABS = " -B"
                Else
                    EixoNome = " B=IC(-"
                    EixoABS = " -B"
                End If
            End If
        End If

        ' These blocks run in the order A, B, C and each one overwrites the previous result, so
        ' when several boxes are checked the last checked axis wins.
        If Invo.EixoC.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " C"
                    EixoABS = " C"
                Else
                    EixoNome = " C=IC("
                    EixoABS = " C"
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = " -C"
                    EixoABS = " -C"
                Else
                    EixoNome = " C=IC(-"
                    EixoABS = " -C"
                End If
            End If
        End If

        ' Eixo5 is chosen from the helical-axis boxes in the same way, but it has no incremental
        ' IC( form.
        If Invo.EixoAHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " A"
            Else
                Eixo5 = " -A"
            End If
        End If

        If Invo.EixoBHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " B"
            Else
                Eixo5 = " -B"
            End If
        End If

        If Invo.EixoCHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " C"
            Else
                Eixo5 = " -C"
            End If
        End If

        ' The closing parenthesis is needed only when EixoNome opened IC(; in absolute mode the
        ' angle stands alone.
        If Invo.IncrementalOPT.Checked = True Then
            prts = ")"
        Else
            prts = ""
        End If

        ' Only IOException is caught here; any other exception leaves the routine unhandled.
        Try ' Caso o arquivo já esteja aberto

            POSinicio_r1.Pospini_1()

            ' Only the header and footer are reset on each call; fundotexto, fundotextoF2,
            ' diamtexto and diamtextoF2 are only appended to here.
            CabecalhoCNC = ""
            finalCNC = ""

            Dim i As Integer
            Dim aa As Integer
            ' Assigning to an Integer rounds to the nearest even value on a tie: 50/4=12.5 gives
            ' 12 and 54/4=13.5 gives 14 length passes.
            aa = Compr_roda / passo_usi

            CabecalhoCNC = CabecalhoCNC & "( DIAMETRO " & Invo.Dferrc.Text & " ESP " & Invo.Lferrc.Text & " RAIO " & Invo.Rcferrc.Text & " )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( Rasgo Central e acabamento da roda )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G21 G90 G17" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G61.1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M43" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "T20 T22 M06" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "S" & RPMacab & " M3" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G94 F" & AVANCOacab & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 B-90." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            ' #5225 starts at half a tooth pitch, e.g. Z1=20 gives 9.000, and each subprogram pass
            ' adds a full pitch of 360/Z1.
            CabecalhoCNC = CabecalhoCNC & "#5225=" & FormatNumber(180 / Z1, 3) & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54.2 P1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 C0." & Environment.NewLine
            ' The N100 slot subprogram runs once per tooth, and only when the central channel is
            ' selected.
            If Invo.Canal_central.Checked = True Then CabecalhoCNC = CabecalhoCNC & "M98 H100 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            ' #5225, #23 and the work offset are set again so that the flank stage starts from the
            ' same angle and length position whether or not N100 ran.
            CabecalhoCNC = CabecalhoCNC & "#5225=" & FormatNumber(180 / Z1, 3) & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54.2 P1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 C0." & Environment.NewLine
            ' N20 runs aa times. Each time it calls N200 Z1 times and then lowers #23 by
            ' passo_usi, so X[#23] takes the values 0, -passo, -2·passo and so on.
            CabecalhoCNC = CabecalhoCNC & "M98 H20 L" & aa & " (REPETIÇAO NO COMPRIMENTO )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#5225=0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M30" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "N20" & Environment.NewLine
            ' N20 is the body of the length loop; its M99 returns to the M98 H20 line.
            CabecalhoCNC = CabecalhoCNC & "M98 H200 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=[#23-" & passo_usi & "]" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M99" & Environment.NewLine


            POSrasgo_r1.Pospras_1()

            ' The N100 label matches M98 H100 in the header. The M99 that closes this block is
            ' appended to fundotextoF2 at the end of the slot section.
            fundotexto = fundotexto & "N100 ( Rasgo central da roda flanco 1 )" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & Environment.NewLine

            If Invo.Planoxyz.Checked = True Then
            End If
            If Invo.Planoyzx.Checked = True Then
            End If
            ' Slot moves are written only for the five-axis plane. The tool rapids to ponto1 and
            ' ponto2 at Zini_rasgo, feeds to radius DI1/2+DLRF at the slot angle, feeds across the
            ' wheel and retracts.
            If Invo.PlanoF5X.Checked = True Then
                AngAnterior = 0
                ' AngAnterior is 0 here, so the incremental adjustment leaves the negated
                ' AngAtualcentral unchanged.
                AngAtual(DivFU) = -1 * AngAtualcentral

                If Invo.IncrementalOPT.Checked = True Then
                    AngAtual(DivFU) = AngAtual(DivFU) + AngAnterior
                End If

                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ponto1x, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(ponto1y, 3) & Environment.NewLine

                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ponto2x, 3) & " Z" & FormatNumber(ponto2y, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
                fundotexto = fundotexto & "G1 Y" & FormatNumber(-(DI1 / 2 + DLRF), 3) & " Z" & FormatNumber(yy1central, 3) & EixoNome & FormatNumber(AngAtual(DivFU), 3) & prts & " F" & AVANCOacab & Environment.NewLine
                ' The X end point passes the wheel length by the overcut, e.g. 0-50-2 gives
                ' -52.000.
                fundotexto = fundotexto & "G1 X" & FormatNumber(Zini_ABS - Compr_roda - Sobre_corte, 3) & Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(ponto1y, 3) & Environment.NewLine

                AngAnteriorF2 = AngAtual(DivFU)
                ' Flank 2 lies 180° from flank 1. With flank 1 at -10 the absolute value is 170,
                ' while incremental mode subtracts flank 1's angle and leaves the relative 180.
                AngAtualF2(DivFU) = 180 + AngAnteriorF2

                If Invo.IncrementalOPT.Checked = True Then
                    AngAtualF2(DivFU) = AngAtualF2(DivFU) - AngAnteriorF2
                End If

                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-ponto5x, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(ponto5y, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-ponto6x, 3) & " Z" & FormatNumber(ponto6y, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
                ' Y is positive here, mirroring flank 1's negative Y about the wheel axis.
                fundotextoF2 = fundotextoF2 & "G1 Y" & FormatNumber((DI1 / 2 + DLRF), 3) & " Z" & FormatNumber(yy1central, 3) & EixoNome & FormatNumber(AngAtualF2(DivFU), 3) & prts & " F" & AVANCOacab & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 X" & FormatNumber(Zini_ABS - Compr_roda - Sobre_corte, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(ponto1y, 3) & Environment.NewLine

            End If

            ' Each call advances the index angle by one tooth pitch, e.g. 18° for Z1=20.
            fundotextoF2 = fundotextoF2 & "#5225=#5225+[360/" & Z1 & "]" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "G54" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "M99" & Environment.NewLine


            ' These values and corsimu are set just before the tool-drawing call. RBF162 selects
            ' which drawing routine runs.
            p1dx = DI1 / 2
            angdf = AngAtual(DivFU) * Math.PI / 180
            corsimu = 6
            If Invo.RBF162.Checked = False Then
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If
            ' The start angle is afinal-phiK1rad-AFferrrad converted to degrees, e.g.
            ' 0.5-0.2-0.1=0.2 rad gives 11.459.
            AngAtual(0) = (afinal - phiK1rad - AFferrrad) * 180 / Math.PI

            ' ROTINA PARA GERAR USINAGEM DO ENTRE DENTES DO FLANCO 1 E 2

            diamtexto = diamtexto & "N200 ( Inicio corte evolvente Flanco 1 )" & Environment.NewLine


            ' X is written as the #23 variable, so each N20 pass shifts along the length without
            ' new code.
            diamtexto = diamtexto & "G0 Y" & FormatNumber(-ponto1x, 3) & " X[#23]" & Environment.NewLine
            diamtexto = diamtexto & "G0 Z" & FormatNumber(ponto1y, 3) & Environment.NewLine


            diamtexto = diamtexto & "G0 Y" & FormatNumber(-ponto2x, 3) & " Z" & FormatNumber(ponto2y, 3) & " X[#23]" & Environment.NewLine
            diamtexto = diamtexto & "G1 Z" & FormatNumber(yy1, 3) & EixoNome & FormatNumber(AngAtual(0), 3) & prts & " F" & AVANCOacab & Environment.NewLine
            diamtexto = diamtexto & "G1 Y" & FormatNumber(-(xx1 + DLRF), 3) & Environment.NewLine
            AngAnterior = AngAtual(0)


            ' This equals 180 minus flank 1's start angle, e.g. 11.459 gives 168.541.
            AngAtualF2(0) = (180 * Math.PI / 180 - (afinal - phiK1rad - AFferrrad)) * 180 / Math.PI

            diamtextoF2 = diamtextoF2 & "( Inicio corte evolvente Flanco 2 )" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto5x, 3) & " X[#23]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Z" & FormatNumber(ponto5y, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto6x, 3) & " Z" & FormatNumber(ponto6y, 3) & " X[#23]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G1 Z" & FormatNumber(yy1, 3) & EixoNome & FormatNumber(AngAtualF2(0), 3) & prts & " F" & AVANCOacab & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber((xx1 + DLRF), 3) & Environment.NewLine
            AngAnteriorF2 = AngAtualF2(0)
            corsimu = 4
            If Invo.RBF162.Checked = False Then
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If

            ' Each step calls a POS routine right before writing that flank's block and then reads
            ' xx1, yy1 and AngAtual or AngAtualF2 at index i, so each call must come before its
            ' write.
            For i = 1 To DivFU Step 1

                deltav1 = i
                POSmeio1_r1.Pospmeio_1()
                diamtexto = diamtexto & "G1 Y" & FormatNumber(-(xx1 + DLRF), 3) & " Z" & FormatNumber(yy1, 3) & EixoNome & FormatNumber(AngAtual(deltav1), 3) & prts & Environment.NewLine
                POSmeio2_r1.Pospmeio_2()
                diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber((xx1 + DLRF), 3) & " Z" & FormatNumber(yy1, 3) & EixoNome & FormatNumber(AngAtualF2(deltav1), 3) & prts & Environment.NewLine
                POSmeio2fim_r1.Pospmeio2fim_1()

                ' When errdb1 is 1 the loop ends early after Pospmeio_3, and the retract blocks
                ' below are still written.
                If errdb1 = 1 Then
                    POSmeio3_r1.Pospmeio_3()
                    Exit For

                End If

            Next

            ' The clearance from the form is added to the final height, e.g. 40 plus 0.5 gives
            ' 40.500.
            FolgaRC = Invo.FolgaRCc.Text
            diamtexto = diamtexto & "G1 Z" & FormatNumber(yy1final + FolgaRC, 3) & Environment.NewLine
            diamtexto = diamtexto & "G1 Y" & FormatNumber(-ponto3x, 3) & Environment.NewLine
            diamtexto = diamtexto & "G0 Z" & FormatNumber(ponto4y, 3) & Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G1 Z" & FormatNumber(yy1final + FolgaRC, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber(-ponto7x, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Z" & FormatNumber(ponto8y, 3) & Environment.NewLine


            ' FORMULA O RETORNO DO USINADOR PARA O PONTO ONDE INICIA TODO O PERFIL
            diamtextoF2 = diamtextoF2 & "( Retorno para ponto inicial )" & Environment.NewLine
            ' Flank 2 returns Y to flank 1's start point, advances one pitch and ends the N200
            ' subprogram with M99.
            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto1x, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "#5225=#5225+[360/" & Z1 & "]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G54" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "M99" & Environment.NewLine

            ' The footer is rebuilt just before the end-of-program routine runs.
            finalCNC = ""
            finalCNC = finalCNC & " " & Environment.NewLine
            finalCNC = finalCNC & "( FIM DO PROGRAMA)" & Environment.NewLine
            POSfimprograma_r1.Pospfimprograma_1()

        Catch ex As System.IO.IOException
            ' The message asks the user to close the DXF viewer and generate again.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")

        End Try


    End Sub

End Module
