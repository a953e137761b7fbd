''' <summary>
''' Generates the text of a gear-cutting CNC program and a matching DXF tool drawing from the values
''' on the invo form and from module-level variables it shares with the POS* and Desenha_* routines.
''' MazakIntegrexi300_1 first checks the machining diameter and turns the axis options into the axis
''' word strings EixoNome, EixoABS, Eixo5 and the closing text prts. It then fills CabecalhoCNC with
''' the header and the length-pass subprogram N20, appends the central-slot subprogram N100 to
''' fundotexto and fundotextoF2, and appends the involute subprogram N200 to diamtexto and
''' diamtextoF2, one division at a time. POS* routines are called between these steps, and the lines
''' after them read shared values such as ponto1x, xx1 and yy1 that this module never assigns.
''' finalCNC is filled last, and then Pospfimprograma_1 is called.
''' </summary>
Module MazakIntegrexi300
    Public Sub MazakIntegrexi300_1()
        MsgBox("Usando Mazak Integrex i300")

        ' RadioButton1 picks which base diameter, DB1 or DB2, is the floor for the machining
        ' diameter. A smaller entry is replaced by that base diameter, formatted to
        ' Definicoes.casa decimals. For example, 40 against DB1 = 42.5 with casa = 2 becomes
        ' "42.50". The text is converted to a number for the comparison, so non-numeric text
        ' throws before the Try block is reached.
        If invo.RadioButton1.Checked Then
            If invo.Dlimusic.Text < DB1 Then
                invo.Dlimusic.Text = FormatNumber(DB1, Definicoes.casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        Else
            If invo.Dlimusic.Text < DB2 Then
                invo.Dlimusic.Text = FormatNumber(DB2, Definicoes.casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        End If
        ' DivFU is the number of involute divisions. It is the upper bound of the division loop
        ' and the last index used in AngAtual and AngAtualF2, so those arrays need DivFU + 1
        ' entries.
        DivFU = invo.Ndivusic.Text
        ' Each checked axis option overwrites both EixoNome and EixoABS, so the later of A, B and
        ' C wins. InvEixoAng adds a minus sign. Incremental output opens an IC( call that prts
        ' later closes. For example, C with inversion and incremental gives " C=IC(-", and a move
        ' then prints " C=IC(-[12.000+#24])".
        If invo.EixoA.Checked = True Then
            If invo.InvEixoAng.Checked = False Then
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " A"
                    EixoABS = " A"
                Else
                    EixoNome = " A=IC("
                    EixoABS = " A"
                End If
            Else
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " A-"
                    EixoABS = " A-"
                Else
                    EixoNome = " A=IC(-"
                    EixoABS = " A-"
                End If
            End If
        End If
        If invo.EixoB.Checked = True Then
            If invo.InvEixoAng.Checked = False Then
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " B"
                    EixoABS = " B"
                Else
                    EixoNome = " B=IC("
                    EixoABS = " B"
                End If
            Else
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " B-"
                    EixoABS = " B-"
                Else
                    EixoNome = " B=IC(-"
                    EixoABS = " B-"
                End If
            End If
        End If
        If invo.EixoC.Checked = True Then
            If invo.InvEixoAng.Checked = False Then
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " C"
                    EixoABS = " C"
                Else
                    EixoNome = " C=IC("
                    EixoABS = " C"
                End If
            Else
                If invo.IncrementalOPT.Checked = False Then
                    EixoNome = " C-"
                    EixoABS = " C-"
                Else
                    EixoNome = " C=IC(-"
                    EixoABS = " C-"
                End If
            End If
        End If

        ' Eixo5 is chosen the same way from the helix axis options, but it has no incremental
        ' form. It is not read anywhere in this module.
        If invo.EixoAHel.Checked = True Then
            If invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " A"
            Else
                Eixo5 = " A-"
            End If
        End If
        If invo.EixoBHel.Checked = True Then
            If invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " B"
            Else
                Eixo5 = " B-"
            End If
        End If
        If invo.EixoCHel.Checked = True Then
            If invo.InvEixoAngHel.Checked = False Then
                Eixo5 = " C"
            Else
                Eixo5 = " C-"
            End If
        End If
        ' prts must match EixoNome's IC( opening. It is appended after every bracketed angle word,
        ' so absolute output adds nothing.
        If invo.IncrementalOPT.Checked = True Then
            prts = ")"
        Else
            prts = ""
        End If

        Try
            ' Runs inside the Try, so an IOException raised by Pospini_1 reaches the DXF message
            ' below.
            POSinicio_r1.Pospini_1()

            'INICIO DO CÓDIGO CNC DE USINAGEM DA PEÇA 
            CabecalhoCNC = ""
            finalCNC = ""

            ' Number of length passes, with both ends counted. For example, Compr_roda = 30 and
            ' passo_usi = 2 gives 30/2 + 1 = 16 passes at X 0, 2, … 30. CInt rounds a fractional
            ' result to the nearest whole number. If passo_usi is zero, CInt overflows, and that
            ' error is not caught by the IOException handler.
            Dim passosx As Integer = CInt((Compr_roda / passo_usi) + 1)
            ' Degrees of rotation that match one length step for the helix lead passohel1. For
            ' example, passo_usi = 2 and passohel1 = 720 gives 360*2/720 = 1.0 degree per pass.
            Dim CompEixo1 = ((360 * passo_usi) / passohel1)
            'cabeçalho G54 ---------------------------------------------------------------------------------
            CabecalhoCNC = CabecalhoCNC & "O124" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( DIAMETRO " & invo.Dferrc.Text & " ESP " & invo.Lferrc.Text & " RAIO " & invo.Rcferrc.Text & " )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( Rasgo Central e acabamento da roda )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            'inicio G54 -----------------------------------------------------------------------------------

            CabecalhoCNC = CabecalhoCNC & "G21 G90 G40 G80" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G69" & Environment.NewLine

            'usinagem -----------------------------------------------------------------

            CabecalhoCNC = CabecalhoCNC & "(TROCA DE FERRAMENTA - FRESAMENTO)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "T5 D05 M06" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G21 G90 G40 G80 G17 G94" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M200" & Environment.NewLine
            ' Spindle speed and feed both come from the finishing values RPMacab and AVANCOacab.
            ' The same feed is reused on every G1 move written below.
            CabecalhoCNC = CabecalhoCNC & "G97 S" & RPMacab & " F" & AVANCOacab & " M3" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G10.9 X0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M08 M51 " & Environment.NewLine


            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G69" & Environment.NewLine


            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine


            'retorno em origem 
            CabecalhoCNC = CabecalhoCNC & "G91 G28" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G91 G28 X0" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G91 G28 Y0 Z0 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G90" & Environment.NewLine
            ' comando origem BCD00 ref PEÇA em Ref Machine ZERO ex colocar a depressão do centro em ZERO 
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine


            CabecalhoCNC = CabecalhoCNC & "M108 " & Environment.NewLine
            'centraliza ferramenta em B 90º
            CabecalhoCNC = CabecalhoCNC & "G00 B90." & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "Y0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M107" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "Y0" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            ' The coordinate rotation of 90 degrees about the Y direction (J1) matches the B90
            ' tilt written just above.
            CabecalhoCNC = CabecalhoCNC & "G68 X0 Y0 Z0 I0 J1 K0 R90" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine


            ' #24 is the rotary start angle, half a tooth pitch. For example, Z1 = 20 gives 180/20
            ' = 9.000.
            CabecalhoCNC = CabecalhoCNC & "#24= " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(ACABAMENTO DO FUNDO DO DENTE - L0 = NAO FAZ)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G00 C[#24]" & Environment.NewLine

            ' When Canal_central is checked, N100, the central-slot subprogram in fundotexto, is
            ' called once per tooth (L = Z1). Each call ends by adding 360/Z1 to #24.
            If Invo.Canal_central.Checked = True Then CabecalhoCNC = CabecalhoCNC & "M98 H100 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' #24, #23 and #25 are reset because the N100 calls above moved #24 on by a full turn.
            ' The length passes must start from the same zero.
            CabecalhoCNC = CabecalhoCNC & "#24= " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#25=0 ( COMPENSACAO EIXO C) " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G00 C[#24]" & Environment.NewLine


            ' Helical gears get a second re-home and a tilt of B to 90 ± Beta, with the sign
            ' chosen by sentheldir. The G68 rotation is given the same angle. For example, Beta =
            ' 15 with sentheldir checked gives B105 and R105.
            If Helicoidal = 1 Then

                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

                CabecalhoCNC = CabecalhoCNC & "G69" & Environment.NewLine


                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine


                'retorno em origem 
                CabecalhoCNC = CabecalhoCNC & "G91 G28" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "G91 G28 X0" & Environment.NewLine

                CabecalhoCNC = CabecalhoCNC & "G91 G28 Y0 Z0 " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "G90" & Environment.NewLine
                ' comando origem BCD00 ref PEÇA em Ref Machine ZERO ex colocar a depressão do centro em ZERO 
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine


                CabecalhoCNC = CabecalhoCNC & "M108 " & Environment.NewLine
                'inclina ferramenta em B conforme o angulo de helice
                If invo.sentheldir.Checked = True Then
                    CabecalhoCNC = CabecalhoCNC & "G00 B" & (90 + Beta) & Environment.NewLine
                Else
                    CabecalhoCNC = CabecalhoCNC & "G00 B" & (90 - Beta) & Environment.NewLine

                End If

                CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "Y0" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "M107" & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "Y0" & Environment.NewLine

                CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
                If invo.sentheldir.Checked = True Then
                    CabecalhoCNC = CabecalhoCNC & "G68 X0 Y0 Z0 I0 J1 K0 R" & (90 + Beta) & Environment.NewLine
                Else
                    CabecalhoCNC = CabecalhoCNC & "G68 X0 Y0 Z0 I0 J1 K0 R" & (90 - Beta) & Environment.NewLine
                End If
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            End If


            'Loop passes verticais usinagem

            CabecalhoCNC = CabecalhoCNC & "M98 H20 L" & passosx & " (REPETIÇAO NO COMPRIMENTO )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' M30 ends the main program. The blocks after it run only when M98 H calls them.
            CabecalhoCNC = CabecalhoCNC & "M30" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            ' N20 is one length pass. It cuts every tooth by calling N200 Z1 times, then moves #23
            ' along by passo_usi and rebuilds #24 for the next pass.
            CabecalhoCNC = CabecalhoCNC & "N20" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M98 H200 L" & Z1 & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "#23=[#23+" & passo_usi & "]" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#24= " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine

            ' The helix hand decides whether the accumulated rotation #25 grows negative or
            ' positive. It changes by CompEixo1 on every pass.
            If invo.sentheldir.Checked = True Then
                CabecalhoCNC = CabecalhoCNC & "#25 = #25-[" & FormatNumber(CompEixo1, 3) & "]" & Environment.NewLine
            Else
                CabecalhoCNC = CabecalhoCNC & "#25 = #25+[" & FormatNumber(CompEixo1, 3) & "]" & Environment.NewLine
            End If

            ' #24 is first reset to half a pitch and then offset by the accumulated #25. For
            ' example, Z1 = 20, CompEixo1 = 1.000 and sentheldir checked give 8 after pass 1 and 7
            ' after pass 2.
            CabecalhoCNC = CabecalhoCNC & "#24 = #24+#25" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "M99" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            'rasgo  legenda z=k01 , y=y01, c = c01 -------------------------------------------------------------------------------------------------

            POSrasgo_r1.Pospras_1()



            ' For helical gears, ckh is the rotation at the slot start Zini_rasgo, and AngvelK1 is
            ' the rotation at the far end, cut length plus overcut. For example, passohel1 = 720
            ' and Zini_rasgo = 5 give ckh = 2.5. Straight gears use 0 for both.
            Dim AngvelK1, ckh As Double
            If Helicoidal = 1 Then
                ckh = (360 * Zini_rasgo) / passohel1
                AngvelK1 = (360 * (-Zini_ABS + Compr_roda + Sobre_corte)) / passohel1

            Else
                ckh = 0
                AngvelK1 = 0
            End If

            ' These lines only append to fundotexto and fundotextoF2, so both must already be
            ' empty or hold the intended earlier text. Only flank 1 carries the N100 label, so the
            ' two flank strings together form a single subprogram that ends at its M99.
            fundotexto = fundotexto & "N100 ( Rasgo central da roda flanco 1 )" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & System.Environment.NewLine
            DUI = invo.DUIc.Text
            ' Slot moves are written only when Planoxyz is checked. Otherwise N100 holds just its
            ' labels, the #24 advance and M99.
            If invo.Planoxyz.Checked = True Then
                AngAnterior = 0
                ' AngAnterior is set to 0 just before, so the incremental adjustment leaves
                ' AngAtual(DivFU) unchanged here.
                AngAtual(DivFU) = -1 * AngAtualcentral
                If invo.IncrementalOPT.Checked = True Then
                    AngAtual(DivFU) = AngAtual(DivFU) + AngAnterior
                End If
                ' Profile point x values are written to Y with the sign flipped and y values to Z.
                ' The length position goes to X at -Zini_rasgo.
                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ponto1x, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(ponto1y, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ponto2x, 3) & " Z" & FormatNumber(ponto2y, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & System.Environment.NewLine

                ' Positions at the slot radius DUI/2 + DLRF on the negative Y side. The rotary
                ' word starts at the slot angle minus the helix start rotation ckh, offset by the
                ' current #24.
                fundotexto = fundotexto & "G0 Y" & FormatNumber(-(DUI / 2 + DLRF), 3) & " Z" & FormatNumber(yy1central, 3) & EixoNome & "[" & FormatNumber(-AngAtual(DivFU) - ckh, 3) & "+#24]" & prts & System.Environment.NewLine

                ' Feeds along X to the far end while the rotary axis turns to -AngAtual +
                ' AngvelK1. On helical gears the cut therefore follows the lead, and on straight
                ' gears it stays at a fixed angle.
                fundotexto = fundotexto & "G1 X" & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte), 3) & EixoNome & "[" & FormatNumber(-AngAtual(DivFU) + AngvelK1, 3) & "+#24]" & prts & " F" & AVANCOacab & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(ponto1y, 3) & System.Environment.NewLine

                ' Flank 2 is 180 degrees from flank 1. In incremental mode only the 180-degree
                ' step is kept. For example, AngAtual(DivFU) = -3 gives 177 absolute or 180
                ' incremental.
                AngAnteriorF2 = AngAtual(DivFU)
                AngAtualF2(DivFU) = 180 + AngAnteriorF2
                If invo.IncrementalOPT.Checked = True Then
                    AngAtualF2(DivFU) = AngAtualF2(DivFU) - AngAnteriorF2
                End If

                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-ponto5x, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(ponto5y, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-ponto6x, 3) & " Z" & FormatNumber(ponto6y, 3) & " X" & FormatNumber(-Zini_rasgo, 3) & System.Environment.NewLine

                ' Same slot cut, but on the positive Y side, mirroring flank 1.
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber((DUI / 2 + DLRF), 3) & " Z" & FormatNumber(yy1central, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(DivFU) - ckh, 3) & "+#24]" & prts & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 X" & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte), 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(DivFU) + AngvelK1, 3) & "+#24]" & prts & " F" & AVANCOacab & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(ponto1y, 3) & System.Environment.NewLine
            End If
            ' Advances #24 by one tooth pitch, for example 18 degrees for Z1 = 20, so the next
            ' N100 call starts on the next tooth. It is written whether or not Planoxyz is
            ' checked.
            fundotextoF2 = fundotextoF2 & "#24 = #24+[360/" & Z1 & "]" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "M99" & System.Environment.NewLine


            ' p1dx, angdf (the slot angle in radians) and corsimu are set for the drawing routine
            ' called next. corsimu is 6 here and 4 before the flank drawing.
            p1dx = DUI / 2
            angdf = AngAtual(DivFU) * Math.PI / 180
            corsimu = 6


            ' RBF162 selects which of the two DXF drawing routines draws the tool.
            If invo.RBF162.Checked = False Then
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If

            ' Runs only when Helicoidal equals 99999999. It writes the same re-home, B tilt and
            ' G68 rotation as the helical header, but ahead of N200 in diamtexto.
            If Helicoidal = 99999999 Then 'altera o ponto zero para criar redução no comprimento de corte eixo z evitar exceso na entrada e saida ---------
                diamtexto = diamtexto & " " & System.Environment.NewLine
                diamtexto = diamtexto & "G69" & System.Environment.NewLine
                diamtexto = diamtexto & " " & System.Environment.NewLine
                'retorno em origem 
                diamtexto = diamtexto & "G91 G28" & System.Environment.NewLine
                diamtexto = diamtexto & "G91 G28 X0" & System.Environment.NewLine

                diamtexto = diamtexto & "G91 G28 Y0 Z0 " & System.Environment.NewLine
                diamtexto = diamtexto & "G90" & System.Environment.NewLine
                ' comando origem BCD00 ref PEÇA em Ref Machine ZERO ex colocar a depressão do centro em ZERO 
                diamtexto = diamtexto & " " & System.Environment.NewLine

                '---------- troca eixo C = Z
                diamtexto = diamtexto & "M108 " & System.Environment.NewLine
                'inclina ferramenta em B conforme o angulo de helice
                If invo.sentheldir.Checked = True Then
                    diamtexto = diamtexto & "G00 B" & (90 + Beta) & System.Environment.NewLine
                Else
                    diamtexto = diamtexto & "G00 B" & (90 - Beta) & System.Environment.NewLine

                End If

                diamtexto = diamtexto & "G54" & System.Environment.NewLine
                diamtexto = diamtexto & "Y0" & System.Environment.NewLine
                diamtexto = diamtexto & "M107" & System.Environment.NewLine
                diamtexto = diamtexto & "Y0" & System.Environment.NewLine
                diamtexto = diamtexto & "G54" & System.Environment.NewLine

                If invo.sentheldir.Checked = True Then
                    diamtexto = diamtexto & "G68 X0 Y0 Z0 I0 J1 K0 R" & (90 + Beta) & System.Environment.NewLine
                Else
                    diamtexto = diamtexto & "G68 X0 Y0 Z0 I0 J1 K0 R" & (90 - Beta) & System.Environment.NewLine
                End If
                ' ------------------------------troca eixo C = Z
                diamtexto = diamtexto & " " & System.Environment.NewLine
            End If


            ' Start angle of flank 1 in degrees, converted from the radian terms afinal, phiK1rad
            ' and AFferrrad. For example, 0.1 rad gives 5.730.
            AngAtual(0) = (afinal - phiK1rad - AFferrrad) * 180 / Math.PI ' calculo menor angulo possivel inicio

            ' N200 cuts both involute flanks of one tooth at the current length pass, because
            ' every X word uses #23.
            diamtexto = diamtexto & "N200 ( Inicio corte evolvente Flanco 1 )" & System.Environment.NewLine
            diamtexto = diamtexto & "G0 Y" & FormatNumber(-ponto1x, 3) & " X[#23]" & System.Environment.NewLine
            diamtexto = diamtexto & "G0 Z" & FormatNumber(ponto1y, 3) & System.Environment.NewLine
            diamtexto = diamtexto & "G0 Y" & FormatNumber(-ponto2x, 3) & " Z" & FormatNumber(ponto2y, 3) & " X[#23]" & System.Environment.NewLine

            ' Rotates to the start angle before feeding in to radius xx1 + DLRF. The rotary word
            ' is then not on the cutting move.
            diamtexto = diamtexto & "G0 Z" & FormatNumber(yy1, 3) & EixoNome & "[" & FormatNumber(-AngAtual(0), 3) & "+#24]" & prts & System.Environment.NewLine
            diamtexto = diamtexto & "G1 Y" & FormatNumber(-(xx1 + DLRF), 3) & " F" & AVANCOacab & System.Environment.NewLine
            'angulo inicial (menor diametro de base) ------------------------------------------------

            AngAnterior = AngAtual(0)
            'Fim angulo inicial menor diametro de Base) ---------------------------------------------------------

            AngAtualF2(0) = (Math.PI - (afinal - phiK1rad - AFferrrad)) * 180 / Math.PI
            ' The flank 2 start mirrors flank 1 as π minus the same radian angle. For example, 0.1
            ' rad gives 180 - 5.730 = 174.270 degrees.
            diamtextoF2 = diamtextoF2 & "( Inicio corte evolvente Flanco 2 )" & System.Environment.NewLine


            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto5x, 3) & " X[#23]" & System.Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Z" & FormatNumber(ponto5y, 3) & System.Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto6x, 3) & " Z" & FormatNumber(ponto6y, 3) & " X[#23]" & System.Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Z" & FormatNumber(yy1, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(0), 3) & "+#24]" & prts & System.Environment.NewLine
            ' Positive Y, so the feed-in happens on the side opposite flank 1.
            diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber(xx1 + DLRF, 3) & " F" & AVANCOacab & System.Environment.NewLine

            AngAnteriorF2 = AngAtualF2(0)

            corsimu = 4
            If invo.RBF162.Checked = False Then
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If


            ' Each division adds one G1 point to each flank, using the xx1 and yy1 values current
            ' after Pospmeio_1 and Pospmeio_2. deltav1 carries the division index to those
            ' routines. If errdb1 is 1 after Pospmeio2fim_1, Pospmeio_3 runs and the remaining
            ' divisions are skipped. If DivFU is below 1, no points are added.
            For passoDiv As Integer = 1 To DivFU
                deltav1 = passoDiv
                POSmeio1_r1.Pospmeio_1()


                diamtexto = diamtexto & "G1 Y" & FormatNumber(-(xx1 + DLRF), 3) & " Z" & FormatNumber(yy1, 3) & EixoNome & "[" & FormatNumber(-AngAtual(deltav1), 3) & "+#24]" & prts & System.Environment.NewLine

                POSmeio2_r1.Pospmeio_2()

                diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber(xx1 + DLRF, 3) & " Z" & FormatNumber(yy1, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(deltav1), 3) & "+#24]" & prts & System.Environment.NewLine

                POSmeio2fim_r1.Pospmeio2fim_1()

                If errdb1 = 1 Then
                    POSmeio3_r1.Pospmeio_3()
                    Exit For
                End If
            Next

            ' The last Z is yy1final plus the clearance FolgaRC. For example, 50 + 0.5 gives
            ' 50.500.
            FolgaRC = invo.FolgaRCc.Text
            diamtexto = diamtexto & "G1 Z" & FormatNumber(yy1final + FolgaRC, 3) & System.Environment.NewLine

            ' Flank 1 retracts through ponto3x and ponto4y, and flank 2 below retracts through
            ' ponto7x and ponto8y.
            diamtexto = diamtexto & "G1 Y" & FormatNumber(-ponto3x, 3) & System.Environment.NewLine
            diamtexto = diamtexto & "G0 Z" & FormatNumber(ponto4y, 3) & System.Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G1 Z" & FormatNumber(yy1final + FolgaRC, 3) & System.Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G1 Y" & FormatNumber(-ponto7x, 3) & System.Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0 Z" & FormatNumber(ponto8y, 3) & System.Environment.NewLine


            ' The end of flank 2 is also the end of N200. It returns Y to the flank 1 approach
            ' point and advances #24 one tooth pitch, so the next N200 call from N20 cuts the next
            ' tooth.
            diamtextoF2 = diamtextoF2 & "( Retorno para ponto inicial )" & System.Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G0 Y" & FormatNumber(-ponto1x, 3) & System.Environment.NewLine

            diamtextoF2 = diamtextoF2 & "#24 = #24+[360/" & Z1 & "]" & System.Environment.NewLine

            diamtextoF2 = diamtextoF2 & "M99" & System.Environment.NewLine



            'fim rasgo central ---------------------------------------------------------------------------------------------

            'fim do programa ----------------------------------------------------------------------------------------------------

            finalCNC = ""
            finalCNC = finalCNC & " " & Environment.NewLine
            ' The closing block cancels rotation and cutter compensation and returns home. It then
            ' untilts B to 0, stops coolant and spindle with M09 M05, homes again and ends with
            ' M30.
            finalCNC = finalCNC & "G69" & Environment.NewLine
            finalCNC = finalCNC & "G00 G40" & Environment.NewLine
            finalCNC = finalCNC & "M108" & Environment.NewLine
            ' retorna em origem 
            finalCNC = finalCNC & "G91 G28" & Environment.NewLine
            finalCNC = finalCNC & "G91 G28 X0 " & Environment.NewLine
            finalCNC = finalCNC & "G91 G28 Y0 Z0 " & Environment.NewLine
            finalCNC = finalCNC & "G90" & Environment.NewLine
            finalCNC = finalCNC & "G00 B0." & Environment.NewLine
            finalCNC = finalCNC & "G54" & Environment.NewLine
            finalCNC = finalCNC & "M107" & Environment.NewLine
            finalCNC = finalCNC & "G00" & Environment.NewLine
            finalCNC = finalCNC & "M109 M163" & Environment.NewLine
            finalCNC = finalCNC & "G00 G40 M09 M05" & Environment.NewLine
            finalCNC = finalCNC & "G91 G28" & Environment.NewLine
            finalCNC = finalCNC & "G91 G28 X0 " & Environment.NewLine
            finalCNC = finalCNC & "G91 G28 Y0 Z0 " & Environment.NewLine
            finalCNC = finalCNC & "M30" & Environment.NewLine
            finalCNC = finalCNC & "( FIM DO PROGRAMA)" & Environment.NewLine
            ' Called only after CabecalhoCNC, the flank strings and finalCNC are all complete.
            POSfimprograma_r1.Pospfimprograma_1()

            'fim do programa -----------------------------------------------------------------------------------------------
        Catch e2 As IO.IOException
            ' Only IOException is handled. The routine stops without reaching any later step, and
            ' all other exceptions propagate to the caller.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")
            Exit Sub
        End Try

    End Sub


End Module
