''' <summary>
''' Builds the text of a CNC program that cuts a toothed wheel's central slot and both involute
''' flanks of every tooth. It fills shared strings: CabecalhoCNC (header and N20 length loop),
''' fundotexto/fundotextoF2 (N100 slot routine), diamtexto/diamtextoF2 (N200 involute routine) and
''' finalCNC (closing block). MazakIntegrexi300_2 first resets axis names and sign factors, then
''' reads the form Invo to pick the rotary axis word, its sign and absolute or incremental syntax.
''' The generated program keeps its state in macro variables: #23 (X offset per length pass), #24
''' (tooth index angle added to every rotary value) and #25 (helix compensation). Helper routines
''' such as Posp..., G68_1 and the drawing calls are interleaved, and values like xx1, yy1, newX and
''' newZ are read right after them, so the call order matters.
''' </summary>
Module MazakIntegrexi300_r2
    Public Sub MazakIntegrexi300_2()

        ' Every sign factor is reset to 1.0 on each call because later branches set only some of
        ' them to -1.0, and the product NegA*NegB*NegC below would flip if a -1.0 from an earlier
        ' run were left behind.
        NegX = 1.0
        NegY = 1.0
        NegZ = 1.0
        NegI = 1.0
        NegJ = 1.0
        NegK = 1.0
        NegU = 1.0
        NegV = 1.0
        NegW = 1.0
        NegA = 1.0
        NegB = 1.0
        NegC = 1.0
        NegA2 = 1.0
        NegB2 = 1.0
        NegC2 = 1.0
        NegR = 1.0

        ' Axis words start with a space so they can be appended straight after the previous word
        ' of a block, e.g. "G0" + " Y" + "-12.500".
        NomeX = " X"
        NomeY = " Y"
        NomeZ = " Z"
        NomeI = " I"
        NomeJ = " J"
        NomeK = " K"
        NomeU = " U"
        NomeV = " V"
        NomeW = " W"
        NomeA = " A"
        NomeB = " B"
        NomeC = " C"
        NomeR = " R"
        ' The incremental forms open an IC( that prts closes, giving for example "
        ' A=IC([10.000+#24])" when IncrementalOPT is checked.
        NomeAincr = " A=IC("
        NomeBincr = " B=IC("
        NomeCincr = " C=IC("
        NomeA2 = " A"
        NomeB2 = " B"
        NomeC2 = " C"
        NomeA2incr = " A=IC("
        NomeB2incr = " B=IC("
        NomeC2incr = " C=IC("

        MsgBox("Usando Mazak Integrex i300")
        ' The machining diameter may not be smaller than the base diameter of the selected wheel
        ' (DB1 for RadioButton1, DB2 otherwise). If it is, it is replaced by the base diameter
        ' plus 0.013, formatted with casa decimals and no digit grouping, and the user is told.
        If Invo.RadioButton1.Checked = True Then
            If Invo.Dlimusic.Text < DB1 Then
                Invo.Dlimusic.Text = FormatNumber(DB1 + 0.013, casa, , , TriState.False)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        Else
            If Invo.Dlimusic.Text < DB2 Then
                Invo.Dlimusic.Text = FormatNumber(DB2 + 0.013, casa, , , TriState.False)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        End If

        ' DivFU is the division count: it bounds the point loop of the involute cut and is used as
        ' the array slot for the central slot angle.
        DivFU = Invo.Ndivusic.Text

        ' The checked rotary axis sets EixoNome (the word written in motion blocks, plain or IC
        ' form) and EixoABS (the plain letter). InvEixoAng chooses -1.0 for its sign. If more than
        ' one is checked, the later test wins, since each overwrites EixoNome and EixoABS.
        If Invo.EixoA.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeA
                    EixoABS = NomeA
                    NegA = 1.0
                Else
                    EixoNome = NomeAincr
                    EixoABS = NomeA
                    NegA = 1.0
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeA
                    EixoABS = NomeA
                    NegA = -1.0
                Else
                    EixoNome = NomeAincr
                    EixoABS = NomeA
                    NegA = -1.0
                End If
            End If
        End If

        If Invo.EixoB.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeB
                    EixoABS = NomeB
                    NegA = 1.0
                Else
                    EixoNome = NomeBincr
                    EixoABS = NomeB
                    NegA = 1.0
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeB
                    EixoABS = NomeB
                    NegB = -1.0
                Else
                    EixoNome = NomeBincr
                    EixoABS = NomeB
                    NegB = -1.0
                End If
            End If
        End If

        If Invo.EixoC.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeC
                    EixoABS = NomeC
                    NegC = 1.0
                Else
                    EixoNome = NomeCincr
                    EixoABS = NomeC
                    NegC = 1.0
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    EixoNome = NomeC
                    EixoABS = NomeC
                    NegC = -1.0
                Else
                    EixoNome = NomeCincr
                    EixoABS = NomeC
                    NegC = -1.0
                End If
            End If
        End If


        ' The second axis group sets Eixo5 and the sign of NegA2, NegB2 or NegC2 the same way,
        ' with InvEixoAngHel choosing the sign.
        If Invo.EixoAHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeA2
                NegA2 = 1.0
            Else
                Eixo5 = NomeA2
                NegA2 = -1.0
            End If
        End If

        If Invo.EixoBHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeB2
                NegB2 = 1.0
            Else
                Eixo5 = NomeB2
                NegB2 = -1.0
            End If
        End If

        If Invo.EixoCHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeC2
                NegC2 = 1.0
            Else
                Eixo5 = NomeC2
                NegC2 = -1.0
            End If
        End If


        ' Folds the three sign factors into NegA, the factor applied to every EixoNome value
        ' below. For example, NegC = -1.0 with the other two at 1.0 gives NegA = -1.0, while two
        ' factors at -1.0 cancel.
        NegA = NegA * NegB * NegC

        ' Same fold for the second axis group, kept in NegB2.
        NegB2 = NegA2 * NegB2 * NegC2


        ' prts closes the IC( opened by the incremental axis names. In absolute mode it is empty,
        ' so the value stands alone.
        If Invo.IncrementalOPT.Checked = True Then
            prts = ")"
        Else
            prts = ""
        End If

        ' Only IOException is caught here; any other exception leaves the routine with its strings
        ' partly built.
        Try


            Call Pospini_1()

            ' The header and closing texts are rebuilt from empty on each run. fundotexto,
            ' fundotextoF2, diamtexto and diamtextoF2 are only appended to in this routine.
            CabecalhoCNC = ""
            finalCNC = ""


            Dim RepComp As Integer
            Dim graugiro As Double
            Dim DB As Double
            Dim emin As Double
            Dim bin As Double
            Dim AngHelcab As Double

            ' Number of passes along the width, counting both ends: Compr_roda = 20 with passo_usi
            ' = 0.5 gives 20/0.5 + 1 = 41. The assignment to Integer rounds rather than truncates,
            ' so 20/3 + 1 = 7.67 becomes 8.
            RepComp = ((Compr_roda / passo_usi) + 1)
            ' Degrees the part turns per length step to follow the helix: passo_usi = 0.5 over a
            ' passohel1 of 180 gives 360*0.5/180 = 1 degree.
            graugiro = 360.0 * passo_usi / passohel1

            DB = DB1
            ' emin is the helix lead at diameter DP1 (circumference over tan of the helix angle),
            ' and bin is the helix angle that same lead gives at diameter DB. For DP1 = 50,
            ' Betarad = 20 deg and DB = 47: emin = 157.08/0.364 ≈ 431.6, bin = atan(147.65/431.6)
            ' ≈ 18.9 deg, kept in degrees as AngHelcab.
            emin = DP1 * Math.PI / Math.Tan(Betarad)
            bin = Math.Atan(DB * Math.PI / emin)
            AngHelcab = bin * 180.0 / Math.PI


            ' The header holds the program number, comment blocks and a tool change. It then
            ' starts the spindle with RPMacab and AVANCOacab and returns to reference with G28.
            ' Finally it positions the head at B90 and applies G68 R90, a 90 degree coordinate
            ' rotation about the Y direction (I0 J1 K0).
            CabecalhoCNC = CabecalhoCNC + "O124" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "( DIAMETRO " + Invo.Dferrc.Text + " ESP " + Invo.Lferrc.Text + " RAIO " + Invo.Rcferrc.Text + " )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "( Rasgo Central e acabamento da roda )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G21 G90 G40 G80" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G69" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "(TROCA DE FERRAMENTA - FRESAMENTO)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "T5 D05 M06" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G21 G90 G40 G80 G17 G94" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M200" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G97 S" & RPMacab & " F" & AVANCOacab & " M3" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G10.9 X0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M08 M51 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G69" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G91 G28" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G91 G28 X0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G91 G28 Y0 Z0 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G90" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M108 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G00 B90." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "Y0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M107" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "Y0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G68 X0 Y0 Z0 I0 J1 K0 R90" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            ' #24 starts at half a tooth pitch, 180/Z1 (6.000 for Z1 = 30), and is the offset
            ' added to every rotary axis value as +#24.
            CabecalhoCNC = CabecalhoCNC + "#24= " + FormatNumber(180.0 / Z1, 3) + " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "(ACABAMENTO DO FUNDO DO DENTE - L0 = NAO FAZ)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "G00 C[#24]" & Environment.NewLine
            ' The central slot routine N100 is called once per tooth (L = Z1) only when
            ' Canal_central is checked. Each call ends by adding 360/Z1 to #24.
            If Invo.Canal_central.Checked = True Then CabecalhoCNC = CabecalhoCNC + "M98 H100 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            ' #24 and #23 are written again because the N100 calls advanced #24 through all teeth.
            ' #25 starts the helix compensation at zero.
            CabecalhoCNC = CabecalhoCNC + "#24= " + FormatNumber(180.0 / Z1, 3) + " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "#25=0 ( COMPENSACAO EIXO C) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC + "G00 C[#24]" & Environment.NewLine
            ' For helical wheels the head is tilted from 90 degrees by AngHelcab, and G68 uses the
            ' same angle. With sentheldir checked, both B and R are 90 + AngHelcab and betag68 is
            ' -1.0; otherwise both are 90 - AngHelcab and betag68 is 1.0. With AngHelcab = 18.9
            ' that is B108.900 or B71.100.
            If Helicoidal = 1 Then
                CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G69" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G91 G28" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G91 G28 X0" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G91 G28 Y0 Z0 " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G90" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "M108 " & Environment.NewLine
                If Invo.sentheldir.Checked = True Then
                    CabecalhoCNC = CabecalhoCNC + "G00 B" & FormatNumber(90.0 + AngHelcab, 3) & Environment.NewLine
                    betag68 = -1.0
                Else
                    CabecalhoCNC = CabecalhoCNC + "G00 B" & FormatNumber(90.0 - AngHelcab, 3) & Environment.NewLine
                    betag68 = 1.0
                End If
                CabecalhoCNC = CabecalhoCNC + "G54" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "Y0" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "M107" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "Y0" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC + "G54" & Environment.NewLine
                If Invo.sentheldir.Checked = True Then
                    CabecalhoCNC = CabecalhoCNC + "G68 X0 Y0 Z0 I0 J1 K0 R" & FormatNumber(90.0 + AngHelcab, 3) & Environment.NewLine
                Else
                    CabecalhoCNC = CabecalhoCNC + "G68 X0 Y0 Z0 I0 J1 K0 R" & FormatNumber(90.0 - AngHelcab, 3) & Environment.NewLine
                End If
                CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine


            End If

            ' The main body repeats N20 RepComp times and then ends with M30, so the N routines
            ' written after it run only through M98 H calls.
            CabecalhoCNC = CabecalhoCNC + "M98 H20 L" & RepComp & " (REPETIÇAO NO COMPRIMENTO )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M30" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            ' Each N20 pass cuts every tooth by calling N200 Z1 times and moves #23 one passo_usi
            ' along X. It then resets #24 to the half pitch and adds graugiro to #25, with the
            ' sign set by sentheldir. With graugiro = 1, Z1 = 30 and sentheldir unchecked, the
            ' fourth pass starts at 6 + 3 = 9 degrees.
            CabecalhoCNC = CabecalhoCNC + "N20" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M98 H200 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "#23=[#23+" & passo_usi & "]" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "#24= " + FormatNumber(180.0 / Z1, 3) + " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            If Invo.sentheldir.Checked = True Then
                CabecalhoCNC = CabecalhoCNC + "#25 = #25-[" + FormatNumber(graugiro, 3) + "]" & Environment.NewLine
                betag68 = -1

            Else
                CabecalhoCNC = CabecalhoCNC + "#25 = #25+[" + FormatNumber(graugiro, 3) + "]" & Environment.NewLine
                betag68 = 1

            End If
            CabecalhoCNC = CabecalhoCNC + "#24 = #24+#25" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + "M99" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC + " " & Environment.NewLine
            Call Pospras_1()
            Dim betaiR As Double
            Dim betafR As Double

            ' Rotary angles at the start and end of the slot follow the helix at 360 degrees per
            ' lead, so Zini_rasgo = 2 with passohel1 = 360 gives betaiR = 2. For a spur wheel both
            ' stay 0 and the slot is cut at a constant rotary value.
            If Helicoidal = 1 Then
                betaiR = 360.0 * Zini_rasgo / passohel1
                betafR = 360.0 * (-Zini_ABS + Compr_roda + Sobre_corte) / passohel1

            Else
                betaiR = 0.0
                betafR = 0.0
            End If


            ' Flank 1 text opens with the N100 label called from the header. The #24 advance and
            ' M99 of that routine are appended at the end of fundotextoF2.
            fundotexto = fundotexto + "N100 ( Rasgo central da roda flanco 1 )" & Environment.NewLine
            fundotextoF2 = fundotextoF2 + "( Rasgo central da roda flanco 2 )" & Environment.NewLine


            ' DUI sets the Y depth of the slot moves (DUI/2 + DLRF) and p1dx below.
            DUI = Invo.DUIc.Text

            ' Slot moves are written only when Planoxyz is checked; otherwise the slot texts get
            ' just their comment lines, the index advance and M99.
            If Invo.Planoxyz.Checked = True Then
                ' AngAnterior is 0 here, so the incremental adjustment adds nothing and the slot
                ' angle is -AngAtualcentral in both modes. For example, AngAtualcentral = 10 gives
                ' AngAtual(DivFU) = -10 and an axis value of (10 - betaiR)*NegA before +#24.
                AngAnterior = 0.0
                AngAtual(DivFU) = -1.0 * AngAtualcentral
                If Invo.IncrementalOPT.Checked = True Then
                    AngAtual(DivFU) = AngAtual(DivFU) + AngAnterior
                End If
                ' The approach rapids to ponto1, then ponto2, then to slot depth at Y = -(DUI/2 +
                ' DLRF) with the rotary axis at the start angle. The G1 then feeds X to the far
                ' end while the axis turns to the end angle, so a helical slot is cut in one move.
                fundotexto = fundotexto + "G0" + NomeY + FormatNumber(-ponto1x * NegY, 3) + NomeX + FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotexto = fundotexto + "G0" + NomeZ + FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine
                fundotexto = fundotexto + "G0" + NomeY + FormatNumber(-ponto2x * NegY, 3) + NomeZ + FormatNumber(ponto2y * NegZ, 3) + NomeX + FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotexto = fundotexto + "G0" + NomeY + FormatNumber(-(DUI / 2 + DLRF) * NegY, 3) + NomeZ + FormatNumber(yy1central * NegZ, 3) + EixoNome + "[" + FormatNumber((-1.0 * AngAtual(DivFU) - betaiR) * NegA, 3) + "+#24]" + prts & Environment.NewLine
                fundotexto = fundotexto + "G1" + NomeX + FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) + EixoNome + "[" + FormatNumber((-1.0 * AngAtual(DivFU) + betafR) * NegA, 3) + "+#24]" + prts + " F" & AVANCOacab & Environment.NewLine

                fundotexto = fundotexto + "G0" + NomeZ + FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

                ' Flank 2 lies 180 degrees from flank 1, so -10 gives 170. In incremental mode the
                ' previous angle is subtracted, leaving a relative 180.
                AngAnteriorF2 = AngAtual(DivFU)
                AngAtualF2(DivFU) = 180.0 + AngAnteriorF2

                If Invo.IncrementalOPT.Checked = True Then
                    AngAtualF2(DivFU) = AngAtualF2(DivFU) - AngAnteriorF2
                End If

                fundotextoF2 = fundotextoF2 + "G0" + NomeY + FormatNumber(-ponto5x * NegY, 3) + NomeX + FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 + "G0" + NomeZ + FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 + "G0" + NomeY + FormatNumber(-ponto6x * NegY, 3) + NomeZ + FormatNumber(ponto6y * NegZ, 3) + NomeX + FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine

                ' Flank 2 cuts at +(DUI/2 + DLRF) in Y, the opposite side from flank 1.
                fundotextoF2 = fundotextoF2 + "G0" + NomeY + FormatNumber((DUI / 2 + DLRF) * NegY, 3) + NomeZ + FormatNumber(yy1central * NegZ, 3) + EixoNome + "[" + FormatNumber((-AngAtualF2(DivFU) - betaiR) * NegA, 3) + "+#24]" + prts & Environment.NewLine
                fundotextoF2 = fundotextoF2 + "G1" + NomeX + FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) + EixoNome + "[" + FormatNumber((-AngAtualF2(DivFU) + betafR) * NegA, 3) + "+#24]" + prts + " F" & AVANCOacab & Environment.NewLine
                fundotextoF2 = fundotextoF2 + "G0" + NomeZ + FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

            End If

            ' Advances the tooth index by one pitch (12 degrees for Z1 = 30) before M99 returns,
            ' so Z1 calls go round the whole part.
            fundotextoF2 = fundotextoF2 + "#24 = #24+[360/" & Z1 & "]" & Environment.NewLine
            fundotextoF2 = fundotextoF2 + "M99" & Environment.NewLine

            ' p1dx and angdf (the slot angle in radians) are set just before the drawing call,
            ' which runs with corsimu = 6. RBF162 picks which drawing routine runs.
            p1dx = DUI / 2.0
            angdf = AngAtual(DivFU) * Math.PI / 180.0


            corsimu = 6
            If Invo.RBF162.Checked = False Then
                Call Desenha_fer_1()
            Else
                Call DeseDesenha_fer162_1()
            End If


            ' This block is written only when Helicoidal equals 99999999; the helical tilt used
            ' otherwise is already in the header.
            If Helicoidal = 99999999 Then
                diamtexto = diamtexto + " " & Environment.NewLine
                diamtexto = diamtexto + "G69" & Environment.NewLine
                diamtexto = diamtexto + " " & Environment.NewLine
                diamtexto = diamtexto + "G91 G28" & Environment.NewLine
                diamtexto = diamtexto + "G91 G28 X0" & Environment.NewLine
                diamtexto = diamtexto + "G91 G28 Y0 Z0 " & Environment.NewLine
                diamtexto = diamtexto + "G90" & Environment.NewLine
                diamtexto = diamtexto + " " & Environment.NewLine
                diamtexto = diamtexto + "M108 " & Environment.NewLine
                If Invo.sentheldir.Checked = True Then
                    diamtexto = diamtexto + "G00 B" & FormatNumber(90.0 + AngHelcab, 3) & Environment.NewLine
                    betag68 = -1
                Else
                    diamtexto = diamtexto + "G00 B" & FormatNumber(90.0 - AngHelcab, 3) & Environment.NewLine
                    betag68 = 1
                End If
                diamtexto = diamtexto + "G54" & Environment.NewLine
                diamtexto = diamtexto + "Y0" & Environment.NewLine
                diamtexto = diamtexto + "M107" & Environment.NewLine
                diamtexto = diamtexto + "Y0" & Environment.NewLine
                diamtexto = diamtexto + "G54" & Environment.NewLine
                If Invo.sentheldir.Checked = True Then
                    diamtexto = diamtexto + "G68 X0 Y0 Z0 I0 J1 K0 R" & FormatNumber(90.0 + AngHelcab, 3) & Environment.NewLine
                Else
                    diamtexto = diamtexto + "G68 X0 Y0 Z0 I0 J1 K0 R" & FormatNumber(90.0 - AngHelcab, 3) & Environment.NewLine
                End If
                diamtexto = diamtexto + " " & Environment.NewLine
            End If

            ' Start angle of the involute cut in degrees, from afinal less phiK1rad and AFferrrad
            ' (radians). For example, a difference of 0.2 rad gives 11.459 degrees.
            AngAtual(0) = (afinal - phiK1rad - AFferrrad) * 180.0 / Math.PI


            ' N200 is called Z1 times per length pass. X is written as [#23], so every pass reuses
            ' the same text at the current length offset.
            diamtexto = diamtexto + "N200 ( Inicio corte evolvente Flanco 1 )" & Environment.NewLine

            diamtexto = diamtexto + "G0" + NomeY + FormatNumber(-ponto1x * NegY, 3) + NomeX & "[#23]" & Environment.NewLine
            diamtexto = diamtexto + "G0" + NomeZ + FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

            ' For helical wheels, G68_1 is called with yy1 and AngHelcab. The newX and newZ read
            ' right after it replace the [#23] X and plain Z used in the spur branch.
            If Helicoidal = 1 Then

                Call G68_1(yy1, 0.0, AngHelcab)

                diamtexto = diamtexto + "G0" + NomeY + FormatNumber(-ponto2x * NegY, 3) + NomeZ + FormatNumber(ponto2y * NegZ, 3) + NomeX + FormatNumber(newX * NegX, 3) & Environment.NewLine
                diamtexto = diamtexto + "G0" + NomeZ + FormatNumber(newZ * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtual(0) * NegA, 3) + "+#24]" + prts & Environment.NewLine

                ' Feeds Y to -(xx1 + DLRF), the first point of flank 1 at angle AngAtual(0).
                diamtexto = diamtexto + "G1" + NomeY + FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine


            Else

                diamtexto = diamtexto + "G0" + NomeY + FormatNumber(-ponto2x * NegY, 3) + NomeZ + FormatNumber(ponto2y * NegZ, 3) + NomeX + "[#23]" & Environment.NewLine
                diamtexto = diamtexto + "G0" + NomeZ + FormatNumber(ponto2y * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtual(0) * NegA, 3) + "+#24]" + prts & Environment.NewLine
                diamtexto = diamtexto + "G1" + NomeY + FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine

            End If

            AngAnterior = AngAtual(0)
            ' Flank 2 mirrors the start angle about 90 degrees (pi minus the flank 1 angle), so
            ' 11.459 becomes 168.541.
            AngAtualF2(0) = (Math.PI - (afinal - phiK1rad - AFferrrad)) * 180.0 / Math.PI

            diamtextoF2 = diamtextoF2 + "( Inicio corte evolvente Flanco 2 )" & Environment.NewLine

            diamtextoF2 = diamtextoF2 + "G0" + NomeY + FormatNumber(-ponto5x * NegY, 3) + NomeX & "[#23]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 + "G0" + NomeZ + FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine

            diamtextoF2 = diamtextoF2 + "G0" + NomeY + FormatNumber(-ponto6x * NegY, 3) + NomeZ + FormatNumber(ponto6y * NegZ, 3) + NomeX & "[#23]" & Environment.NewLine

            If Helicoidal = 1 Then

                Call G68_1(yy1, 0.0, AngHelcab)

                diamtextoF2 = diamtextoF2 + "G0" + NomeY + FormatNumber(-ponto6x * NegY, 3) + NomeZ + FormatNumber(ponto6y * NegZ, 3) + NomeX + FormatNumber(newX * NegX, 3) & Environment.NewLine
                diamtextoF2 = diamtextoF2 + "G0" + NomeZ + FormatNumber(newZ * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtualF2(0) * NegA, 3) + "+#24]" + prts & Environment.NewLine
                ' Flank 2 feeds to +(xx1 + DLRF) in Y, mirroring flank 1.
                diamtextoF2 = diamtextoF2 + "G1" + NomeY + FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            Else

                diamtextoF2 = diamtextoF2 + "G0" + NomeY + FormatNumber(-ponto6x * NegY, 3) + NomeZ + FormatNumber(ponto6y * NegZ, 3) + NomeX & "[#23]" & Environment.NewLine
                diamtextoF2 = diamtextoF2 + "G0" + NomeZ + FormatNumber(yy1 * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtualF2(0) * NegA, 3) + "+#24]" + prts & Environment.NewLine
                diamtextoF2 = diamtextoF2 + "G1" + NomeY + FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine

            End If
            AngAnteriorF2 = AngAtualF2(0)


            ' Second drawing call, this time with corsimu = 4.
            corsimu = 4
            If Invo.RBF162.Checked = False Then
                Call Desenha_fer_1()
            Else
                Call DeseDesenha_fer162_1()
            End If


            ' One G1 per flank per division. deltav1 carries the division number, and xx1 and yy1
            ' are read after Pospmeio_1 for flank 1 and after Pospmeio_2 for flank 2. Each move
            ' uses its own AngAtual or AngAtualF2 entry, so DivFU = 20 writes up to 20 moves per
            ' flank.
            For divisao As Integer = 1 To DivFU

                deltav1 = divisao

                Call Pospmeio_1()

                If Helicoidal = 1 Then

                    Call G68_1(yy1, 0.0, AngHelcab)

                    diamtexto = diamtexto + "G1" + NomeY + FormatNumber(-(xx1 + DLRF) * NegY, 3) + NomeZ + FormatNumber(newZ * NegZ, 3) + NomeX + FormatNumber(newX * NegX, 3) + EixoNome + "[" + FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+#24]" + prts & Environment.NewLine
                Else
                    diamtexto = diamtexto + "G1" + NomeY + FormatNumber(-(xx1 + DLRF) * NegY, 3) + NomeZ + FormatNumber(yy1 * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+#24]" + prts & Environment.NewLine
                End If

                Call Pospmeio_2()

                If Helicoidal = 1 Then

                    Call G68_1(yy1, 0.0, AngHelcab)

                    diamtextoF2 = diamtextoF2 + "G1" + NomeY + FormatNumber((xx1 + DLRF) * NegY, 3) + NomeZ + FormatNumber(newZ * NegZ, 3) + NomeX + FormatNumber(newX * NegX, 3) + EixoNome + "[" + FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+#24]" + prts & Environment.NewLine
                Else
                    diamtextoF2 = diamtextoF2 + "G1" + NomeY + FormatNumber((xx1 + DLRF) * NegY, 3) + NomeZ + FormatNumber(yy1 * NegZ, 3) + EixoNome + "[" + FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+#24]" + prts & Environment.NewLine
                End If

                Call Pospmeio2fim_1()

                ' When errdb1 is 1 after Pospmeio2fim_1, Pospmeio_3 runs and the loop stops early,
                ' writing fewer than DivFU points.
                If errdb1 = 1 Then
                    Call Pospmeio_3()
                    Exit For
                End If


            Next

            ' FolgaRC is a clearance added to the final Z (yy1final, or its G68_1 result for
            ' helical wheels). Each flank then leaves the profile in Y and retracts in Z.
            FolgaRC = Invo.FolgaRCc.Text
            If Helicoidal = 1 Then

                Call G68_1(yy1final, 0.0, AngHelcab)

                diamtexto = diamtexto + "G1" + NomeZ + FormatNumber((newZ + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtexto = diamtexto + "G1" + NomeZ + FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If

            diamtexto = diamtexto + "G1" + NomeY + FormatNumber(-ponto3x * NegY, 3) & Environment.NewLine


            diamtexto = diamtexto + "G0" + NomeZ + FormatNumber(ponto4y * NegZ, 3) & Environment.NewLine


            If Helicoidal = 1 Then

                Call G68_1(yy1final, 0.0, AngHelcab)

                diamtextoF2 = diamtextoF2 + "G1" + NomeZ + FormatNumber((newZ + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtextoF2 = diamtextoF2 + "G1" + NomeZ + FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If


            ' Flank 2 leaves to ponto7x and ponto8y, then returns Y to ponto1x, the Y where the
            ' next N200 call starts.
            diamtextoF2 = diamtextoF2 + "G1" + NomeY + FormatNumber(-ponto7x * NegY, 3) & Environment.NewLine

            diamtextoF2 = diamtextoF2 + "G0" + NomeZ + FormatNumber(ponto8y * NegZ, 3) & Environment.NewLine

            diamtextoF2 = diamtextoF2 + "( Retorno para ponto inicial )" & Environment.NewLine
            diamtextoF2 = diamtextoF2 + "G0" + NomeY + FormatNumber(-ponto1x * NegY, 3) & Environment.NewLine

            ' Same one-pitch advance of #24 as the slot routine, so Z1 calls of N200 cover every
            ' tooth.
            diamtextoF2 = diamtextoF2 + "#24 = #24+[360/" & Z1 & "]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 + "M99" & Environment.NewLine


            ' The closing block cancels the G68 rotation and cutter compensation and returns to
            ' reference with B back at 0. It then stops coolant and spindle (M09 M05) and ends
            ' with M30.
            finalCNC = ""
            finalCNC = finalCNC + " " & Environment.NewLine
            finalCNC = finalCNC + "G69" & Environment.NewLine
            finalCNC = finalCNC + "G00 G40" & Environment.NewLine

            finalCNC = finalCNC + "M108" & Environment.NewLine

            finalCNC = finalCNC + "G91 G28" & Environment.NewLine
            finalCNC = finalCNC + "G91 G28 X0 " & Environment.NewLine
            finalCNC = finalCNC + "G91 G28 Y0 Z0 " & Environment.NewLine
            finalCNC = finalCNC + "G90" & Environment.NewLine
            finalCNC = finalCNC + "G00 B0." & Environment.NewLine

            finalCNC = finalCNC + "G54" & Environment.NewLine
            finalCNC = finalCNC + "M107" & Environment.NewLine
            finalCNC = finalCNC + "G00" & Environment.NewLine

            finalCNC = finalCNC + "M109 M163" & Environment.NewLine
            finalCNC = finalCNC + "G00 G40 M09 M05" & Environment.NewLine
            finalCNC = finalCNC + "G91 G28" & Environment.NewLine
            finalCNC = finalCNC + "G91 G28 X0 " & Environment.NewLine
            finalCNC = finalCNC + "G91 G28 Y0 Z0 " & Environment.NewLine
            finalCNC = finalCNC + "M30" & Environment.NewLine
            finalCNC = finalCNC + "( FIM DO PROGRAMA)" & Environment.NewLine

            ' Pospfimprograma_1 runs last, after all texts for this program are built.
            Call Pospfimprograma_1()



        Catch ex As System.IO.IOException
            ' Reached only for an IOException. The CNC strings keep whatever was appended before
            ' it was raised.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")
        End Try

    End Sub

End Module
