''' <summary>
''' Appends to the shared progrvao string a G-code program that rough-mills every tooth gap of a
''' straight or helical gear. The output starts with a fixed setup, optional B-axis tilts and a
''' starting C angle held in control variable V132. It then writes a counter loop that the control
''' itself repeats Z1 times. Inside that loop, each roughing pass from Ydesbtotal and Xdesbtotal is
''' written out literally. For helical gears, C-axis words are attached to the moves, computed from
''' the lead passohel1. After each gap, V132 steps back by one tooth.
''' </summary>
Module OkumaMultusU3000_desb_1

    Public Sub OkumaMultusU3000_desb_r1()

        ' Text from the form fields is converted implicitly to numbers: Sobre_corteF sets how far
        ' the cut runs past the wheel length, and DUeixoB1 sets the optional B tilt.
        Sobre_corteF = Invo.Sobre_corteFc.Text
        DUeixoB1 = Invo.DUeixoB1c.Text

        'Elaboração do programa PLC em VBA para Okuma Multus U3000 P300s

        MsgBox("Usando Okuma Multus U3000 P300s")
        progrvao = progrvao & "G13" & Environment.NewLine
        progrvao = progrvao & "G140" & Environment.NewLine
        progrvao = progrvao & "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "( Desbaste do vão M = " & Mn & " Z =" & Z1 & ")" & Environment.NewLine
        progrvao = progrvao & "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "(DESBASTE DO VAO)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "(*************** PONTO ZERO PECA E LIMITE ******)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        ' These zero-point and limit values are written literally and do not depend on any input.
        progrvao = progrvao & "VSZOX=0.0" & Environment.NewLine
        progrvao = progrvao & "VSZOZ=113+175" & Environment.NewLine
        progrvao = progrvao & "VSZOW=355.000" & Environment.NewLine
        progrvao = progrvao & "VPVLW=VZOFW+1524" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G15 H1" & Environment.NewLine
        progrvao = progrvao & "G50 S2000 " & Environment.NewLine
        progrvao = progrvao & "G175" & Environment.NewLine
        progrvao = progrvao & "G40 G18 G95" & Environment.NewLine
        progrvao = progrvao & "G136" & Environment.NewLine
        progrvao = progrvao & "M109" & Environment.NewLine
        progrvao = progrvao & "M228 " & Environment.NewLine
        progrvao = progrvao & "G00 X2000" & Environment.NewLine
        progrvao = progrvao & "G20 HP=4 " & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "M960 (EIXO C PELO CAMINHO MAIS CURTO)" & Environment.NewLine
        progrvao = progrvao & "TD=050030 M323 (T30 - FRESA FRESAMENTO EVOLVENTE)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G140 " & Environment.NewLine
        progrvao = progrvao & "M109 " & Environment.NewLine
        progrvao = progrvao & "G136 " & Environment.NewLine
        progrvao = progrvao & "M110 " & Environment.NewLine
        progrvao = progrvao & "M146 " & Environment.NewLine
        progrvao = progrvao & "G94 " & Environment.NewLine
        progrvao = progrvao & "G15 H1 " & Environment.NewLine
        progrvao = progrvao & "M13 SB= " & RPMdesb & " M242 F" & AVANCOdesb & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G00 C0." & Environment.NewLine
        progrvao = progrvao & "G138" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine

        ' With OPD3 checked, B tilts to 90 minus DUeixoB1; DUeixoB1 = 15 gives BA=75.000. The
        ' matching reset to 90 is written just before M30.
        If Invo.OPD3.Checked = True Then
            progrvao = progrvao & "(inclinar eixo B) " & Environment.NewLine
            progrvao = progrvao & "G52 BA=" & FormatNumber(90 - DUeixoB1, 3) & Environment.NewLine
            progrvao = progrvao & " " & Environment.NewLine
        End If

        ' V132 holds the C angle of the current gap on the control and starts at 0 or at -20,
        ' depending on RBF162desb.
        If Invo.RBF162desb.Checked = False Then
            progrvao = progrvao & "V132=0 ( POSICAO INICIAL DO EIXO C ) " & Environment.NewLine
        Else
            progrvao = progrvao & "V132=-20 ( POSICAO INICIAL DO EIXO C ) " & Environment.NewLine
        End If

        ' For a helical gear, B tilts by the helix angle Beta, with the side chosen by sentheldir;
        ' Beta = 20 gives 110.000 or 70.000.
        If Helicoidal = 1 Then 'Roda de dentes opostos helicoidal
            If Invo.sentheldir.Checked = True Then
                progrvao = progrvao & "(inclinar eixo B) " & Environment.NewLine
                progrvao = progrvao & "G52 BA=" & FormatNumber(90 + Beta, 3) & Environment.NewLine
                progrvao = progrvao & " " & Environment.NewLine
            Else
                progrvao = progrvao & "(inclinar eixo B) " & Environment.NewLine
                progrvao = progrvao & "G52 BA=" & FormatNumber(90 - Beta, 3) & Environment.NewLine
                progrvao = progrvao & " " & Environment.NewLine
            End If
        End If


        progrvao = progrvao & " " & Environment.NewLine
        ' V137 counts gaps from 1, and the jump to NEND1 fires once it exceeds Z1, so the control
        ' runs the body exactly Z1 times.
        progrvao = progrvao & "V137=1 (CONTADOR INICIO=1)" & Environment.NewLine
        progrvao = progrvao & "NLOP1 " & Environment.NewLine
        progrvao = progrvao & "IF [V137 GT " & Z1 & "] NEND1" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G00 C[V132]" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine

        Dim Ev1txs, Tv1txs, Xv1txs, Ev2txs, Tv2txs, Xv2txs, Ev3txs, Tv3txs, Xv3txs, Tv4txs, Xv4txs As Double
        Dim Ev5txs, Tv5txs, Xv5txs, Ev6txs, Tv6txs, Xv6txs, Ev7txs, Tv7txs, Xv7txs, Tv8txs, Xv8txs As Double
        ' This VB loop runs once while the program is built, so every pass is written out in full
        ' inside the control loop, and the program grows with NPDVtotal.
        For j As Single = 0 To NPDVtotal
            yy1 = Ydesbtotal(j)
            'Novo sistema cliente 30/3/15
            Ev1txs = DE1 / 2 + DLRF + Distseg
            Tv1txs = DE1 / 2 + Distseg
            Xv1txs = Zini
            Ev2txs = DE1 / 2 + DLRF + Distseg
            Tv2txs = yy1
            Xv2txs = Zini
            Ev3txs = DE1 / 2 + DLRF + Distseg
            Tv3txs = Zini
            Xv3txs = DE1 / 2 + DLRF + Distseg
            Tv4txs = DE1 / 2 + Distseg
            Xv4txs = Zini
            Ev5txs = -DE1 / 2 - DLRF - Distseg
            Tv5txs = DE1 / 2 + Distseg
            Xv5txs = Zini
            Ev6txs = -DE1 / 2 - DLRF - Distseg
            Tv6txs = yy1
            Xv6txs = Zini
            Ev7txs = -DE1 / 2 - DLRF - Distseg
            Tv7txs = Zini
            Xv7txs = -DE1 / 2 - DLRF - Distseg
            Tv8txs = DE1 / 2 + Distseg
            Xv8txs = Zini

            Dim teta1grtxs, teta2txs As Double
            Dim htext1txs, htext2txs As String
            Dim passoheltxs As Double = passohel1
            Dim LRTtxs, alfatxs As Double
            ' Xdesbtotal(j) is treated as a radius, so DGtxs is the diameter at which this pass
            ' cuts.
            Dim DGtxs As Double = (Xdesbtotal(j) * 2)

            ' Because tan(atan(v)) = v, LRTtxs reduces to passoheltxs whenever DGtxs is nonzero,
            ' so the C angles below scale with the lead alone.
            alfatxs = Math.Atan((DGtxs * Math.PI) / passoheltxs)
            LRTtxs = (DGtxs * Math.PI) / Math.Tan(alfatxs)

            ' C rotation in degrees for an axial travel over one lead: lead 600 and Zini_rasgo 10
            ' give 6 degrees. teta2txs covers the travel from 0 to the Z end of the cut,
            ' Zini_ABS - Compr_roda - Sobre_corteF.
            teta1grtxs = (360 * Zini_rasgo) / LRTtxs
            teta2txs = (360 * (-Zini_ABS + Compr_roda + Sobre_corteF)) / LRTtxs

            ' Only helical gears get C words. The incremental option writes H words: first back by
            ' teta1grtxs, then forward by teta1grtxs + teta2txs. Otherwise C is written as an
            ' expression on V132 that the control evaluates, with the signs set by sentheldir and
            ' swapped by InvEixoAng. For example, teta1grtxs = 6 and teta2txs = 30 give H-6.000
            ' and H36.000.
            If Helicoidal = 1 Then
                If Invo.InvEixoAng.Checked = False Then
                    If Invo.IncrementalOPT.Checked = True Then
                        htext1txs = " H-" & FormatNumber(teta1grtxs, 3) & " "
                        htext2txs = " H" & FormatNumber(teta1grtxs + teta2txs, 3) & " "
                    Else

                        If Invo.sentheldir.Checked = True Then
                            htext1txs = " C[V132 + " & FormatNumber(teta1grtxs, 3) & "]"
                            htext2txs = " C[V132 - " & FormatNumber(teta2txs, 3) & "]"
                        Else
                            htext1txs = " C[V132 - " & FormatNumber(teta1grtxs, 3) & "]"
                            htext2txs = " C[V132 + " & FormatNumber(teta2txs, 3) & "]"
                        End If
                    End If
                Else
                    If Invo.IncrementalOPT.Checked = True Then
                        htext1txs = " H" & FormatNumber(teta1grtxs, 3) & " "
                        htext2txs = " H-" & FormatNumber(teta1grtxs + teta2txs, 3) & " "
                    Else

                        If Invo.sentheldir.Checked = True Then
                            htext1txs = " C[V132 - " & FormatNumber(teta1grtxs, 3) & "]"
                            htext2txs = " C[V132 + " & FormatNumber(teta2txs, 3) & "]"
                        Else
                            htext1txs = " C[V132 + " & FormatNumber(teta1grtxs, 3) & "]"
                            htext2txs = " C[V132 - " & FormatNumber(teta2txs, 3) & "]"
                        End If
                    End If
                End If

            Else
                ' A spur gear gets no C words, so the feed along Z is a straight cut.
                htext1txs = ""
                htext2txs = ""
            End If
            ' htext1txs rides on the approach move and htext2txs on the feed along Z, so C turns
            ' together with the axial travel and the tool follows the helix.
            progrvao = progrvao & "G0 Y" & FormatNumber(-Ev1txs, 3) & " Z" & FormatNumber(Zini_rasgo, 3) & htext1txs & Environment.NewLine
            progrvao = progrvao & "G0 X" & FormatNumber(Tv1txs, 3) & Environment.NewLine
            progrvao = progrvao & "G0 Y" & FormatNumber(-Ev2txs, 3) & " X" & FormatNumber(Tv2txs, 3) & " Z" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
            progrvao = progrvao & "G1 Y" & FormatNumber(-(Xdesbtotal(j) + DLRF), 3) & " X" & FormatNumber(yy1, 3) & Environment.NewLine
            progrvao = progrvao & "G1 Z" & FormatNumber(Zini_ABS - Compr_roda - Sobre_corteF, 3) & htext2txs & Environment.NewLine 'usa avanço unidade avanço
            progrvao = progrvao & "G0 X" & FormatNumber(Tv1txs, 3) & Environment.NewLine

        Next

        progrvao = progrvao & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
        ' With Z1 = 20, V132 drops by 18 degrees per gap, and after twenty gaps it has moved one
        ' full turn from its start.
        progrvao = progrvao & "V137 = V137 + 1" & Environment.NewLine
        progrvao = progrvao & "V132 = V132 - [360/" & Z1 & "]" & Environment.NewLine
        progrvao = progrvao & "GOTO NLOP1 " & Environment.NewLine
        progrvao = progrvao & "NEND1" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        ' Once every gap is done, the same retract lines used in the setup are written again
        ' before the optional B reset and M30.
        progrvao = progrvao & "G00 X2000" & Environment.NewLine
        progrvao = progrvao & "G20 HP=4" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        If Invo.OPD3.Checked = True Then
            progrvao = progrvao & "(inclinar eixo B) " & Environment.NewLine
            progrvao = progrvao & "G52 BA=90" & Environment.NewLine
            progrvao = progrvao & " " & Environment.NewLine
        End If
        progrvao = progrvao & "M30" & Environment.NewLine

    End Sub
End Module
