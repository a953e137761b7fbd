''' <summary>
''' Builds a CNC program for a Mazak Integrex i300 by appending text lines to progrvao. The setup
''' part homes the axes, tilts B to 90, sets the C start angle in macro variable #23, applies a G68
''' rotation and calls local subprogram N100 Z1 times before returning C to zero and ending at M30.
''' The N100 part writes one roughing pass per entry of Xdesbtotal and Ydesbtotal, adding C rotation
''' words when Helicoidal is 1. It then lowers #23 by 360/Z1 and returns, so each call cuts at the
''' next index angle. progrvao is never cleared here, so any earlier text stays ahead of this
''' program.
''' </summary>
Module MazakIntegrexi300_desb_1
    Public Sub MazakIntegrexi300Desb_1()
        Dim coordcorrx As Double
        Dim coordy1 As Double
        Dim coordz1 As Double
        Dim coordy2 As Double
        Dim coordz2 As Double
        Dim coordy3 As Double
        Dim coordz3 As Double
        Dim coordy4 As Double
        Dim coordz4 As Double
        Dim coordy5 As Double
        Dim coordz5 As Double
        Dim coordy6 As Double
        Dim coordz6 As Double
        Dim coordy7 As Double
        Dim coordz7 As Double
        Dim coordy8 As Double
        Dim coordz8 As Double
        Dim coordy9 As Double
        Dim coordz9 As Double
        Dim coordy10 As Double
        Dim coordz10 As Double
        Dim coordz As Double

        Dim Hinc, Cinc, Hincabs, Cincabs As String

        MsgBox("Usando Mazak Integrex i300")

        ' Header comments put the module values and the LferrDc text into the program text as
        ' written, so they show on the control for checking before running.
        progrvao = progrvao + "O122 " + Environment.NewLine
        progrvao = progrvao + "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" + Environment.NewLine
        progrvao = progrvao + "(MAZAK Integrex i300 mesa com eixos C e B)" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "( Desbaste do vão M = " & Mn & " Z =" & Z1 & ")" + Environment.NewLine
        progrvao = progrvao + "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" + Environment.NewLine
        progrvao = progrvao + "G21 G90 G40 G80" + Environment.NewLine
        progrvao = progrvao + "G69" + Environment.NewLine
        progrvao = progrvao + "(DESBASTE DO VAO)" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "T19 D19 M06" + Environment.NewLine
        progrvao = progrvao + "G54" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "G21 G90 G40 G80 G17 G94" + Environment.NewLine
        progrvao = progrvao + "M200" + Environment.NewLine
        progrvao = progrvao + "G97 S" & RPMdesb & " F" & AVANCOdesb & " M3" + Environment.NewLine
        progrvao = progrvao + "G10.9 X0 " + Environment.NewLine
        progrvao = progrvao + "M08 M51" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "G69" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        ' Returns X first and then Y and Z to the reference point in incremental mode, before B
        ' tilts to 90 and C is positioned.
        progrvao = progrvao + "G91 G28" + Environment.NewLine
        progrvao = progrvao + "G91 G28 X0 " + Environment.NewLine
        progrvao = progrvao + "G91 G28 Y0 Z0 " + Environment.NewLine
        progrvao = progrvao + "G90" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "M108" + Environment.NewLine
        progrvao = progrvao + "G00 B90." + Environment.NewLine
        progrvao = progrvao + "G54" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "Y0" + Environment.NewLine
        progrvao = progrvao + "G54" + Environment.NewLine
        progrvao = progrvao + "M212 " + Environment.NewLine
        ' Every C move in the program sits between M212 and M211, and any new C move here should
        ' follow the same pattern.
        progrvao = progrvao + "G00 C0." + Environment.NewLine
        progrvao = progrvao + "M211 " + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        ' The G68 line applies a 90 degree coordinate rotation about the J (Y) direction, so the
        ' X, Y and Z values in N100 are read in that rotated frame until G69 cancels it.
        progrvao = progrvao + "G68 X0 Y0 Z0 I0 J1 K0 R90" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        ' #23 holds the C angle that N100 reads and changes. It starts at 0, or at -20 when
        ' RBF162desb is checked.
        If Invo.RBF162desb.Checked = False Then
            progrvao = progrvao + "#23=0 ( INCREMENTAL DO EIXO C) " + Environment.NewLine
        Else
            progrvao = progrvao + "#23=-20 ( INCREMENTAL DO EIXO C) " + Environment.NewLine
        End If
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "M212 " + Environment.NewLine
        If Invo.RBF162desb.Checked = False Then
            progrvao = progrvao + "G00 C[#23]" + Environment.NewLine
        Else
            progrvao = progrvao + "G00 C[#23]" + Environment.NewLine
        End If
        progrvao = progrvao + "M211 " + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        ' L repeats N100 Z1 times, and each call lowers #23 by 360/Z1. With Z1 = 20 that is 18
        ' degrees per call and 360 degrees after all 20 calls.
        progrvao = progrvao + "M98 H100 L" & Z1 & Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "M212 " + Environment.NewLine
        ' After the repeats, #23 and C are set back to 0 before G69 cancels the rotation.
        progrvao = progrvao + "#23=0. " + Environment.NewLine
        progrvao = progrvao + "G90 G00 C[#23]" + Environment.NewLine
        progrvao = progrvao + "M211 " + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "G69 " + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "M212 " + Environment.NewLine
        progrvao = progrvao + "G90 G00 C0." + Environment.NewLine
        progrvao = progrvao + "M211 " + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        progrvao = progrvao + "G91 G28" + Environment.NewLine
        progrvao = progrvao + "G91 G28 X0" + Environment.NewLine
        progrvao = progrvao + "G91 G28 Y0 Z0" + Environment.NewLine
        progrvao = progrvao + "G90" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine
        ' M30 ends the main program, so the N100 block after it runs only through the M98 call.
        progrvao = progrvao + "M30" + Environment.NewLine
        progrvao = progrvao + " " + Environment.NewLine

        progrvao = progrvao + "N100" + Environment.NewLine
        ' The Single counter runs from 0 to NPDVtotal inclusive, which gives NPDVtotal + 1 passes.
        ' Both Ydesbtotal and Xdesbtotal must therefore have an entry at index NPDVtotal.
        For factor As Single = 0 To NPDVtotal
            yy1 = Ydesbtotal(CInt(factor))

            ' Clearance distance, for example DE1 = 100, DLRF = 2 and Distseg = 5 gives 57. The
            ' program writes it negated, as Y-57.000 in the first rapid move.
            coordy1 = DE1 / 2 + DLRF + Distseg
            coordz1 = DE1 / 2 + Distseg
            coordy2 = Zini
            coordz2 = DE1 / 2 + DLRF + Distseg
            coordy3 = yy1
            coordz3 = Zini
            coordy4 = DE1 / 2 + DLRF + Distseg
            coordz4 = Zini
            coordy5 = DE1 / 2 + DLRF + Distseg
            coordz5 = DE1 / 2 + Distseg
            coordy6 = Zini
            coordz6 = -(DE1 / 2) - DLRF - Distseg
            coordy7 = DE1 / 2 + Distseg
            coordz7 = Zini
            coordy8 = -(DE1 / 2) - DLRF - Distseg
            coordz8 = yy1
            coordy9 = Zini
            coordz9 = -(DE1 / 2) - DLRF - Distseg
            coordy10 = Zini
            coordcorrx = -(DE1 / 2) - DLRF - Distseg
            coordz10 = DE1 / 2 + Distseg
            coordz = Zini

            Dim coorc As Double
            Dim passodeg As Double
            Dim coordslinc As String
            Dim coordslincsc As String
            ' C rotation in degrees that matches the axial start Zini_rasgo at lead passohel1, for
            ' example Zini_rasgo = 10 and passohel1 = 720 gives 5. It is computed on every pass,
            ' but only used when Helicoidal is 1.
            coorc = 360 * Zini_rasgo / passohel1
            ' Rotation from 0 to the X end of the cut, -(Zini_ABS - Compr_roda - Sobre_corte). With
            ' Zini_ABS = 5, Compr_roda = 30, Sobre_corte = 5 and passohel1 = 720, this is
            ' 360*30/720 = 15 degrees.
            passodeg = 360 * (-Zini_ABS + Compr_roda + Sobre_corte) / passohel1

            ' Picks the C words for the pass start (coordslinc) and the pass end (coordslincsc).
            ' InvEixoAng swaps their signs, and IncrementalOPT chooses H words over C words.
            If Helicoidal = 1 Then
                If Invo.InvEixoAng.Checked = False Then
                    If Invo.IncrementalOPT.Checked Then
                        ' H words are incremental. With coorc = 5 and passodeg = 15, the pass
                        ' writes H-5.000 at the start and H20.000 at the end, so C finishes 15
                        ' degrees from where it was before the pass.
                        Hinc = " H-" & FormatNumber(coorc, 3) & " "
                        Hincabs = " H" & FormatNumber(coorc + passodeg, 3) & " "
                        coordslinc = Hinc
                        coordslincsc = Hincabs
                    Else

                        ' The C form adds #23 inside the brackets, so the start and end angles
                        ' follow the current index angle of each N100 call.
                        Cinc = " C-[" & FormatNumber(coorc, 3) & "+#23] "
                        Cincabs = " C[" & FormatNumber(passodeg, 3) & "+#23] "
                        coordslinc = Cinc
                        coordslincsc = Cincabs
                    End If
                Else
                    If Invo.IncrementalOPT.Checked Then
                        Hinc = " H" & FormatNumber(coorc, 3) & " "
                        Hincabs = " H-" & FormatNumber(coorc + passodeg, 3) & " "
                        coordslinc = Hinc
                        coordslincsc = Hincabs
                    Else

                        Cinc = " C[" & FormatNumber(coorc, 3) & "+#23] "
                        Cincabs = " C-[" & FormatNumber(passodeg, 3) & "+#23] "
                        coordslinc = Cinc
                        coordslincsc = Cincabs
                    End If
                End If
            Else
                ' With Helicoidal other than 1, no C word is added, and the feed along X gives a
                ' straight cut.
                coordslinc = ""
                coordslincsc = ""
            End If
            ' Rapid move to the Y clearance at the X start, turning C to the start angle in the
            ' same block.
            progrvao = progrvao + "G0 Y" & FormatNumber(-coordy1, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & coordslinc & Environment.NewLine
            progrvao = progrvao + "G0 Z" & FormatNumber(coordz1, 3) & Environment.NewLine
            ' Moves to the pass Z level yy1 at the same clearance before feeding in.
            progrvao = progrvao + "G0 Y" & FormatNumber(-coordz2, 3) & " Z" & FormatNumber(coordy3, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & Environment.NewLine
            ' Feeds to the pass depth. Y is the tabled X value plus DLRF, negated, and Z is yy1.
            progrvao = progrvao + "G1 Y" & FormatNumber(-(Xdesbtotal(CInt(factor)) + DLRF), 3) & " Z" & FormatNumber(yy1, 3) & Environment.NewLine
            ' Cut feed along X to the end of the cut. The end C word, when present, turns C during
            ' the move to follow the lead.
            progrvao = progrvao + "G1 X" & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte), 3) & coordslincsc & Environment.NewLine
            ' Rapid retract to Z coordz1 so the next pass starts from clearance.
            progrvao = progrvao + "G0 Z" & FormatNumber(coordz1, 3) & Environment.NewLine
        Next
        progrvao = progrvao + "( RETORNA AO CICLO COM REPETICAO )" + Environment.NewLine
        progrvao = progrvao + "M212 " + Environment.NewLine
        ' Lowers #23 by one index step and moves C to it. M99 then returns to the M98 call for the
        ' next repeat.
        progrvao = progrvao + "#23 = #23 - [360/" & Z1 & "]" + Environment.NewLine
        progrvao = progrvao + "G90 C[#23]" + Environment.NewLine
        progrvao = progrvao + "M211 " + Environment.NewLine
        progrvao = progrvao + "G90" + Environment.NewLine
        progrvao = progrvao + "M99" + Environment.NewLine

    End Sub
End Module
