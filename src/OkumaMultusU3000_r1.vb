''' <summary>
''' Builds the finishing-cut CNC program for involute gear teeth with a radial milling setup, and
''' keeps it in shared text blocks: a header, a central-slot section, a flank section for each side
''' of the tooth and a closing section. It first sets which output word each program axis is written
''' as, and folds the user's axis and inversion choices into ±1 sign multipliers. The emitted code
''' uses controller macro variables V131–V139 and labelled GOTO loops, so the moves for one tooth
''' are written once and then repeated over all Z1 teeth, and for the flanks over every axial
''' finishing pass as well. Pospini_1 runs first and Pospfimprograma_1 runs last, after all text
''' blocks are built, and the POSmeio routines are called once per radial division to supply each
''' step along the involute. If the DXF file is held open by another program, the routine shows a
''' message and returns; any other exception goes to the caller.
''' </summary>
Module OkumaMultusU3000_r1


    Sub OkumaMultusU3000_1()


        '---------------------------------------------------------------------

        NegX = -1
        ' Each Neg value is a ±1 factor that a coordinate is multiplied by when it is written.
        ' Only NegX starts at -1 (set just above). The angle signs may be flipped further down by
        ' the inversion check boxes.
        NegY = 1
        NegZ = 1
        NegI = 1
        NegJ = 1
        NegK = 1
        NegU = 1
        NegV = 1
        NegW = 1
        NegA = 1
        NegB = 1
        NegC = 1
        NegA2 = 1
        NegB2 = 1
        NegC2 = 1
        NegR = 1


        ' The output word names carry their own leading space, so they can be concatenated
        ' straight after a G code or a previous word. Program X is written as the " Z" word and
        ' program Z as the " X" word, so every X/Z pair below is emitted swapped.
        NomeX = " Z"
        NomeY = " Y"
        NomeZ = " X"
        NomeI = " I"
        NomeJ = " J"
        NomeK = " K"
        NomeU = " U"
        NomeV = " V"
        NomeW = " W"
        NomeA = " A"
        NomeB = " B"
        ' The helix-direction box also decides whether plain C words carry a built-in minus. NomeC
        ' is not the word used for moves: moves go through EixoNome, which is taken from NomeC
        ' only when the C axis is selected.
        If Invo.sentheldir.Checked = True Then
            NomeC = " C"
        Else
            NomeC = " C-"
        End If
        NomeR = " R"
        ' The incremental names open an "IC(" expression. It is closed by prts, which is set to
        ' ")" only in incremental mode, so every angle word is followed by prts.
        NomeAincr = " A=IC("
        NomeBincr = " B=IC("
        NomeCincr = " C=IC("
        NomeA2 = " A"
        ' The tilt-axis word for the B choice is a whole command prefix. The tilt angle formatted
        ' later is appended right after it, for example " G52 BA = 70.000".
        NomeB2 = " G52 BA = "
        NomeC2 = " C"
        NomeA2incr = " A=IC("
        NomeB2incr = " B=IC("
        NomeC2incr = " C=IC("

        MsgBox("Usando Okuma Multus U3000 P300s Radial")

        ' The involute starts at the base circle, so the machining diameter is raised just above
        ' the base diameter of the selected gear (DB1 or DB2) and the user is told.
        If Invo.RadioButton1.Checked = True Then
            ' Example: with DB1 = 94.0, casa = 3 and 90 entered, the box becomes "94.013", with
            ' digit grouping turned off. Text that CDbl cannot read throws here, before the Try
            ' block, so that error goes to the caller.
            If CDbl(Invo.Dlimusic.Text) < DB1 Then Invo.Dlimusic.Text = FormatNumber(DB1 + 0.013, casa, , , TriState.False) : MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
        Else
            If CDbl(Invo.Dlimusic.Text) < DB2 Then Invo.Dlimusic.Text = FormatNumber(DB2 + 0.013, casa, , , TriState.False) : MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
        End If
        ' DivFU is the number of radial divisions along the involute. It is also the array index
        ' where the central-slot angle is kept, and the upper bound of the radial step loop. CInt
        ' rounds to the nearest integer, with halves going to the even value, and throws on
        ' non-numeric text.
        DivFU = CInt(Invo.Ndivusic.Text)

        '----------------------------------define eixos-------------------------------------------------------

        'Eixo para movimento angular
        If Invo.EixoA.Checked = True And Invo.InvEixoAng.Checked = False Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeA
                EixoABS = NomeA
                NegA = 1
            Else
                EixoNome = NomeAincr
                EixoABS = NomeA
                NegA = 1
            End If

        ElseIf Invo.EixoA.Checked = True And Invo.InvEixoAng.Checked = True Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeA
                EixoABS = NomeA
                NegA = -1
            Else
                EixoNome = NomeAincr
                EixoABS = NomeA
                NegA = -1
            End If
        End If

        If Invo.EixoB.Checked = True And Invo.InvEixoAng.Checked = False Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeB
                EixoABS = NomeB
                NegA = 1
            Else
                EixoNome = NomeBincr
                EixoABS = NomeB
                NegA = 1
            End If

        ElseIf Invo.EixoB.Checked = True And Invo.InvEixoAng.Checked = True Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeB
                EixoABS = NomeB
                NegB = -1
            Else
                ' In this branch the minus comes from NegB alone, as for the other axes.
                EixoNome = NomeBincr
                EixoABS = NomeB
                NegB = -1
            End If
        End If

        If Invo.EixoC.Checked = True And Invo.InvEixoAng.Checked = False Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeC
                EixoABS = NomeC
                NegC = 1
            Else
                EixoNome = NomeCincr
                EixoABS = NomeC
                NegC = 1
            End If


        ElseIf Invo.EixoC.Checked = True And Invo.InvEixoAng.Checked = True Then
            If Invo.IncrementalOPT.Checked = False Then
                EixoNome = NomeC
                EixoABS = NomeC
                NegC = -1
            Else
                EixoNome = NomeCincr
                EixoABS = NomeC
                NegC = -1
            End If
        End If

        ' Eixo5 is the tilt word used for helical gears. If none of the three tilt boxes is
        ' checked, Eixo5 keeps whatever value it already had.
        If Invo.EixoAHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeA2
                NegA2 = 1
            Else : Eixo5 = NomeA2 : NegA2 = -1
            End If
        End If

        If Invo.EixoBHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeB2
                NegB2 = 1
            Else
                Eixo5 = NomeB2
                NegB2 = -1
            End If
        End If

        If Invo.EixoCHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeC2
                NegC2 = 1
            Else
                Eixo5 = NomeC2
                NegC2 = -1
            End If
        End If

        ' The three rotary signs are multiplied into NegA, so the one factor used in every angle
        ' word carries whichever inversion was set. Example: C inverted gives NegA = 1, NegB = 1,
        ' NegC = -1, so NegA = -1 and an angle of 12 is written as -12.000.
        NegA = NegA * NegB * NegC
        ' The tilt signs are folded into NegB2 in the same way as NegA above.
        NegB2 = NegA2 * NegB2 * NegC2

        ' With incremental output an angle word looks like " C=IC([-12.000+V136])". With absolute
        ' output the closing parenthesis is empty and the word is " C[-12.000+V136]".
        If Invo.IncrementalOPT.Checked = True Then
            prts = ")"
        Else
            prts = ""
        End If


        ' Only IOException is handled by this Try. Conversion errors from CDbl or CInt inside it,
        ' and a division by a zero pass step, still reach the caller.
        Try

            '--------------------------- Arquivo DXF  ------------------------------------------------------   

            '01. posinicio.vb ----------------------------------------------------------------

            Pospini_1()


            '02. posrasgo.vb

            CabecalhoCNC = "" 'ver 1.3.1
            finalCNC = ""

            'Dados do cabeçalho
            Dim NdivDescasteBC As Integer 'can_v2.8
            Dim passoacab3 As Double
            ' Number of axial finishing passes across the face width, counting both ends. Example:
            ' Compr_roda = 30 and passo_usi = 2 give 16. Compr_roda = 30 and passo_usi = 4 give
            ' 8.5, which CInt rounds to 8. A zero passo_usi makes the quotient infinite, and CInt
            ' then throws an OverflowException.
            NdivDescasteBC = CInt(Compr_roda / passo_usi + 1)
            passoacab3 = 360 * passo_usi / passohel1

            Dim dx131, ang131rad, ang131ded As Double

            dx131 = DB1
            ' DP1·π/tan(β) is the helix lead. The atan of d·π/lead is the helix angle at diameter
            ' d. Example: DP1 = 100 and β = 20° give lead ≈ 863.1; at d = 94 the angle is
            ' atan(295.3/863.1) ≈ 18.9°. With β = 0 the tangent is 0, the lead becomes infinite
            ' and the angle comes out as 0.
            Dim passo131 As Double = DP1 * Pi / Math.Tan(Betarad)
            ang131rad = Math.Atan(dx131 * Pi / passo131)
            ang131ded = ang131rad * 180 / Pi

            Dim dx132, ang132rad, ang132ded As Double

            ' Same helix-angle calculation, taken at diameter DI1. This angle sets the tilt for
            ' the central slot; ang131ded, taken at DB1, sets the tilt for the flanks.
            dx132 = DI1
            Dim passo132 As Double = DP1 * Pi / Math.Tan(Betarad)
            ang132rad = Math.Atan(dx132 * Pi / passo132)
            ang132ded = ang132rad * 180 / Pi


            ' The header is rebuilt from empty on each run. The fixed codes and zero-point values
            ' are written exactly as given; only the tooth data, tool data, speed and feed come
            ' from the current inputs.
            CabecalhoCNC = CabecalhoCNC & "G13" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G140" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "( Acabamento do dente M = " & Mn & " Z =" & Z1 & ")" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" & Environment.NewLine   'ver 1.3.1
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(FRESAMENTO EVOLVENTE)" & Environment.NewLine 'sl2.043
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine 'sl2.043
            CabecalhoCNC = CabecalhoCNC & "(*************** PONTO ZERO PECA E LIMITE ******)" & Environment.NewLine 'sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine 'sl2.0.4.7
            CabecalhoCNC = CabecalhoCNC & "VSZOX=0.0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "VSZOZ=113+175" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "VSZOW=355.000" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "VPVLW=VZOFW+1524" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine 'sl2.0.4.7
            CabecalhoCNC = CabecalhoCNC & "G15 H1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G50 S2000 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G175" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G40 G18 G95" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G136" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M109" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M228 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G00 X2000" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G20 HP=4 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine 'sl2.043
            CabecalhoCNC = CabecalhoCNC & "M960 (EIXO C PELO CAMINHO MAIS CURTO)" & Environment.NewLine 'sl2.0.4.3
            CabecalhoCNC = CabecalhoCNC & "TD=050030 M323 (T30 - FRESA FRESAMENTO EVOLVENTE)" & Environment.NewLine 'sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine 'sl2.0.4.7
            CabecalhoCNC = CabecalhoCNC & "G140 " & Environment.NewLine 'sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & "M109 " & Environment.NewLine 'Sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & "G136 " & Environment.NewLine 'sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & "M110 " & Environment.NewLine 'Sl2.0.4.4
            CabecalhoCNC = CabecalhoCNC & "M146 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G94 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G15 H1 " & Environment.NewLine
            ' Spindle speed comes from RPMacab and feed from AVANCOacab. Both are concatenated as
            ' they are, without FormatNumber.
            CabecalhoCNC = CabecalhoCNC & "M13 SB= " & RPMacab & " M242 F" & AVANCOacab & Environment.NewLine
            ' G121 is only written here for helical gears. The G120 at the program end is written
            ' for every gear, because the flank part always writes G121.
            If Helicoidal = 1 Then
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "G121 " & Environment.NewLine
            End If
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' Inserir incruste  sl 2.045 ... Define o zero xyz da peça 
            CabecalhoCNC = CabecalhoCNC & "G00 C0." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G138" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' Sets up the controller variables that the emitted loops use. V131 is the accumulated
            ' helical offset, V132 and V136 are the start angle of half a tooth pitch, V133 is the
            ' pass count, V134 is the axial position of the current pass and V135 is the tooth
            ' count. Example: Z1 = 20 gives V132 = V136 = 9.000.
            CabecalhoCNC = CabecalhoCNC & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL ) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V133 = " & NdivDescasteBC & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine

            ' Example: with ang132ded = 20 the tilt is 70.000 when the direction box is unchecked
            ' and 110.000 when it is checked.
            If Helicoidal = 1 Then
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
                If Invo.sentheldir.Checked <> True Then
                    CabecalhoCNC = CabecalhoCNC & "(INCLINAR EIXO B)" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & "G0 X2000.000" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & Eixo5 & FormatNumber(90 - ang132ded, 3) & Environment.NewLine
                Else
                    CabecalhoCNC = CabecalhoCNC & "(INCLINAR EIXO B)" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & "G0 X2000.000" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & Eixo5 & FormatNumber(90 + ang132ded, 3) & Environment.NewLine
                End If
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            End If

            '----------------------------oito pontos rasgo central--------------------------------

            Call Pospras_1() 'ver 1.0.4.6

            Dim corhel, corhel2 As Double

            ' corhel and corhel2 are the rotations, in degrees, matching the axial start offset
            ' and the axial travel along a helix with lead passo132. Example: Zini_rasgo = 5 and
            ' lead 863.1 give corhel ≈ 2.086°. Spur gears get 0 for both, so the slot cut is a
            ' straight axial move.
            If Helicoidal = 1 Then
                corhel = 360 * Zini_rasgo / passo132
                corhel2 = 360 * (-Zini_ABS + Compr_roda + Sobre_corte) / passo132
            Else
                corhel = 0
                corhel2 = 0
            End If


            ' Flank 1 moves go to fundotexto and flank 2 moves go to fundotextoF2. Both keep
            ' whatever text they already held, because this routine appends to them and never
            ' clears them.
            fundotexto = fundotexto & "( Rasgo central da roda flanco 1 )" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & Environment.NewLine

            fundotexto = fundotexto & " " & Environment.NewLine
            ' The NLOP3 label and its exit test are written into fundotexto, but the counter
            ' increment and GOTO are written at the end of fundotextoF2. The tooth loop therefore
            ' only closes when the two texts are output together, with fundotexto first.
            fundotexto = fundotexto & "V139=1 (CONTADOR INICIO=1)" & Environment.NewLine
            fundotexto = fundotexto & "NLOP3 " & Environment.NewLine
            fundotexto = fundotexto & "IF [V139 GT V135] NEND3" & Environment.NewLine
            fundotexto = fundotexto & " " & Environment.NewLine

            If Helicoidal = 1 Then
                fundotexto = fundotexto & " " & Environment.NewLine
                ' The same tilt rule as in the header is written inside the loop body, so it runs
                ' again for every tooth. The Z80 and X2000 moves come before the tilt.
                If Invo.sentheldir.Checked <> True Then
                    fundotexto = fundotexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    fundotexto = fundotexto & "G0 Z80" & Environment.NewLine
                    fundotexto = fundotexto & "G0 X2000" & Environment.NewLine
                    fundotexto = fundotexto & Eixo5 & FormatNumber(90 - ang132ded, 3) & Environment.NewLine
                Else
                    fundotexto = fundotexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    fundotexto = fundotexto & "G0 Z80" & Environment.NewLine
                    fundotexto = fundotexto & "G0 X2000" & Environment.NewLine
                    fundotexto = fundotexto & Eixo5 & FormatNumber(90 + ang132ded, 3) & Environment.NewLine
                End If
                fundotexto = fundotexto & " " & Environment.NewLine
            End If

            ' DUI is read from its text box here and used both for the slot depth and, later, for
            ' p1dx.
            DUI = CDbl(Invo.DUIc.Text)

            ' When Planoxyz is unchecked no slot cutting moves are written. The NLOP3 loop header
            ' and footer are still emitted, so the loop simply repeats the tilt moves, if any.
            If Invo.Planoxyz.Checked = True Then '

                '------angulo volta-------------

                AngAnterior = 0       ' Angulo da ferramenta em relação ao eixo do rasgo central
                ' The central-slot angle is kept in the DivFU slot of AngAtual. It is read again
                ' at the angdf line below, before the radial loop runs.
                AngAtual(DivFU) = -AngAtualcentral  ' 

                ' AngAnterior was set to 0 just above, so this addition leaves the angle as it is.
                If Invo.IncrementalOPT.Checked = True Then
                    AngAtual(DivFU) = AngAtual(DivFU) + AngAnterior
                    'Angulo posição C eixo rasgo central
                End If

                ' Example: with NegX = -1, the word for -Zini_rasgo*NegX with Zini_rasgo = 5 is "
                ' Z5.000", and -ponto1x*NegY with ponto1x = 40 gives " Y-40.000".
                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-ponto1x * NegY, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotexto = fundotexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine
                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                ' Rapid move to the slot depth of DUI/2 + DLRF, with the rotary axis at the slot
                ' angle plus corhel, offset by V136. Because V136 grows by one tooth pitch per
                ' loop pass, the same line serves every tooth.
                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-(DUI / 2 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1central * NegZ, 3) & EixoNome & "[" & FormatNumber((AngAtual(DivFU) + corhel) * NegA, 3) & "+V136]" & prts & Environment.NewLine
                ' The feed move runs across the whole face plus Sobre_corte. At the same time the
                ' angle goes from +corhel to -corhel2 around the slot angle, which turns the
                ' straight cut into a helical one.
                fundotexto = fundotexto & "G1" & NomeX & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) & EixoNome & "[" & FormatNumber((AngAtual(DivFU) - corhel2) * NegA, 3) & "+V136]" & prts & " F" & AVANCOacab & Environment.NewLine
                fundotexto = fundotexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

                '------angulo ida-------------

                AngAnteriorF2 = AngAtual(DivFU)
                ' Angulo da ferramenta em relação ao eixo do rasgo central
                '   
                AngAtualF2(DivFU) = 180 + AngAnteriorF2

                ' Flank 2 is cut from the opposite side, 180° from flank 1. Example: a slot angle
                ' of -12 gives 168. In incremental mode the previous angle is subtracted again,
                ' leaving exactly 180.
                If Invo.IncrementalOPT.Checked = True Then
                    AngAtualF2(DivFU) = AngAtualF2(DivFU) - AngAnteriorF2
                    'Angulo posição C eixo rasgo central
                End If

                ' The direction test here is the opposite of flank 1's, so the two flanks tilt to
                ' opposite sides. Example: with ang132ded = 20 and the box unchecked, flank 1 uses
                ' 70.000 and flank 2 uses 110.000.
                If Helicoidal = 1 Then
                    fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                    If Invo.sentheldir.Checked = True Then
                        fundotextoF2 = fundotextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 Z80" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 X2000" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & Eixo5 & FormatNumber(90 - ang132ded, 3) & Environment.NewLine
                    Else
                        fundotextoF2 = fundotextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 Z80" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 X2000" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & Eixo5 & FormatNumber(90 + ang132ded, 3) & Environment.NewLine
                    End If
                    fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                End If


                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber(-ponto5x * NegY, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0" & NomeZ & FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                ' Flank 2 uses +(DUI/2 + DLRF) where flank 1 used the negative value, so the cut
                ' mirrors flank 1 about the slot centre.
                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber((DUI / 2 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1central * NegZ, 3) & EixoNome & "[" & FormatNumber((AngAtualF2(DivFU) + corhel) * NegA, 3) & "+V136]" & prts & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1" & NomeX & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) & EixoNome & "[" & FormatNumber((AngAtualF2(DivFU) - corhel2) * NegA, 3) & "+V136]" & prts & " F" & AVANCOacab & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine 'SL 2.0.4.2 rev 2
            End If

            'Loop para repetição da usinagem da usinagem de DESBASTE

            'posicione o eixo de rotação exatamente no centro desejado do rasgo
            fundotextoF2 = fundotextoF2 & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
            ' Ends one tooth: the counter is advanced and V136 moves on by one tooth pitch.
            ' Example: Z1 = 20 adds 18° per pass, until V139 exceeds V135.
            fundotextoF2 = fundotextoF2 & "V139 = V139 + 1" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "V136 = V136 + [360/" & Z1 & "]" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "GOTO NLOP3 " & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "NEND3" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & " " & Environment.NewLine

            'END LOOP


            If Helicoidal = 1 Then
                ' For helical gears the header wrote G121. G120 is written here, and C goes back
                ' to 0 before the flank section starts.
                fundotextoF2 = fundotextoF2 & "G120" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G90 G00 C0.0" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
            End If

            ' p1dx, angdf (the slot angle in radians) and corsimu are shared values set just
            ' before the tool-drawing call. corsimu is 6 here and 4 at the second call.
            p1dx = DUI / 2
            angdf = AngAtual(DivFU) * Pi / 180
            corsimu = 6

            'Cabeçote freio de nariz (OTIMIZAÇÃO 2.0.5.2)
            If Invo.RBF162.Checked <> True Then
                ' The RBF162 option chooses which of the two tool-drawing routines runs.
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If


            '----------------------------- FIM oito pontos rasgo central--------------------------------

            'INICIA O CICLO DE USINAGEM MANUAL


            '-------  M71 loop para repetição de usinagem dos dentes 

            '-----------------------------------------usinar dente---------------------------------------------

            '------ Define macros Inicio
            diamtexto = diamtexto & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL) " & Environment.NewLine
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & NdivDescasteBC & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine 'sl 2.0.5.2 correção acabameno
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine 'sl 2.0.5.2 correção acabameno
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine


            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            '---------------- loop lateral
            diamtexto = diamtexto & " " & Environment.NewLine
            ' Outer loop NLOP2 runs V138 from 1 to V133, one iteration per axial finishing pass.
            ' V134 and V131 are changed only at its end, in finalCNC.
            diamtexto = diamtexto & "V138=1 (CONTADOR INICIO=1)" & Environment.NewLine
            diamtexto = diamtexto & "NLOP2 " & Environment.NewLine
            diamtexto = diamtexto & "IF [V138 GT V133] NEND2" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            ' At the start of each axial pass, V132 and V136 are reset to half a tooth pitch, so
            ' every pass begins at the same tooth.
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & NdivDescasteBC & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            ' Inner loop NLOP1 runs V137 over all V135 teeth. It is closed at the start of
            ' finalCNC, after both flank texts.
            diamtexto = diamtexto & "V137=1 (CONTADOR INICIO=1)" & Environment.NewLine
            diamtexto = diamtexto & "NLOP1 " & Environment.NewLine
            diamtexto = diamtexto & "IF [V137 GT V135] NEND1" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            ' The flank tilt uses ang131ded, the helix angle at DB1, not the slot angle. Flank 2
            ' below uses the opposite direction test.
            If Helicoidal = 1 Then
                diamtexto = diamtexto & " " & Environment.NewLine
                If Invo.sentheldir.Checked <> True Then
                    diamtexto = diamtexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtexto = diamtexto & "G0 Z80" & Environment.NewLine
                    diamtexto = diamtexto & "G0 X2000" & Environment.NewLine
                    diamtexto = diamtexto & Eixo5 & FormatNumber(90 - ang131ded, 3) & Environment.NewLine
                Else
                    diamtexto = diamtexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtexto = diamtexto & "G0 Z80" & Environment.NewLine
                    diamtexto = diamtexto & "G0 X2000" & Environment.NewLine
                    diamtexto = diamtexto & Eixo5 & FormatNumber(90 + ang131ded, 3) & Environment.NewLine
                End If
                diamtexto = diamtexto & " " & Environment.NewLine
            End If

            ' ------angulo volta para o flanco 1 lado A1 -------------

            AngAtual(0) = (afinal - phiK1rad - AFferrrad) * 180 / Pi ' INcluido pre saliencia 2.0.3.7....

            diamtexto = diamtexto & "( Inicio corte evolvente Flanco 1 )" & Environment.NewLine
            'posicionando perpendicular ao dente
            diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto1x * NegY, 3) & NomeX & "[V134]" & Environment.NewLine
            diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine
            If Helicoidal = 1 Then
                diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                ' For helical gears the angle word also adds V131, the accumulated helical offset.
                ' It is written as -AngAtual(0)*NegA + V132 + V131, so an angle of 25 with NegA =
                ' 1 becomes "[-25.000+V132+V131]".
                diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto2y * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(0) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            Else
                diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto2y * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(0) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine 'ver 113
            End If

            If Helicoidal = 1 Then
                diamtextoF2 = diamtextoF2 & " " & Environment.NewLine
                If Invo.sentheldir.Checked = True Then
                    diamtextoF2 = diamtextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 Z80" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 X2000" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & Eixo5 & FormatNumber(90 - ang131ded, 3) & Environment.NewLine
                Else
                    diamtextoF2 = diamtextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 Z80" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 X2000" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & Eixo5 & FormatNumber(90 + ang131ded, 3) & Environment.NewLine
                End If
                diamtextoF2 = diamtextoF2 & " " & Environment.NewLine
            End If


            ' ------angulo ida para o lado A2 do dente-------------
            AngAnterior = AngAtual(0)

            ' The flank 2 start angle is 180° minus flank 1's. Example: AngAtual(0) = 25 gives
            ' AngAtualF2(0) = 155.
            AngAtualF2(0) = (Pi - (afinal - phiK1rad - AFferrrad)) * 180 / Pi    'angulo negativo da ferramenta em relação ao dente

            diamtextoF2 = diamtextoF2 & "( Inicio corte evolvente Flanco 2 )" & Environment.NewLine

            'posicionando perpendicular ao dente
            diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto5x * NegY, 3) & NomeX & "[V134]" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
            ' For flank 2 the rotary move goes to yy1, not to ponto6y, and the radial feed moves
            ' to +(xx1 + DLRF), the mirror of flank 1.
            If Helicoidal = 1 Then
                diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(0) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            Else
                diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(0) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            End If

            ' The flank 2 start angle is kept in AngAnteriorF2 before the radial steps begin.
            AngAnteriorF2 = AngAtualF2(0)

            corsimu = 4

            'Inserir cabeçote freio de nariz (OTIMIZAÇÃO 2.0.5.2)
            If Invo.RBF162.Checked <> True Then
                Desenha_ferr_DXF_1.Desenha_fer_1()
            Else
                Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
            End If
            '-------------------------------------------------------FIM DOS LOOPS DO DENTE---------------------------------------------------------------------

            'Passos radiais
            For deltav1 = 1 To DivFU

                ' One step per radial division. After each POSmeio call, a G1 is written from the
                ' current xx1, yy1 and the angle array entry for this step. If DivFU is 0 or less,
                ' no steps are written.
                Call POSmeio1_r1.Pospmeio_1()

                If Helicoidal = 1 Then
                    diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                Else
                    diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                End If


                ' The flank 2 step mirrors flank 1: the Y sign is positive, and the angle is taken
                ' from AngAtualF2 for the same step.
                Call POSmeio2_r1.Pospmeio_2()

                If Helicoidal = 1 Then
                    diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                Else

                    diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                End If

                Call POSmeio2fim_r1.Pospmeio2fim_1()


                ' When errdb1 is 1 after a step, Pospmeio_3 runs and the remaining divisions are
                ' skipped.
                If errdb1 = 1 Then
                    Call POSmeio3_r1.Pospmeio_3()
                    Exit For
                End If

            Next
            '----------------------------------------------------------------------------------------------------



            'retornando
            FolgaRC = CDbl(Invo.FolgaRCc.Text) ' Folga do raio e ferramenta... 2.0.5.4

            ' Retract from the last point: first along the Z word to yy1final plus the FolgaRC
            ' clearance read from its box, then along Y, then a rapid move to ponto4y.
            If Helicoidal = 1 Then
                diamtexto = diamtexto & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtexto = diamtexto & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If

            diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-ponto3x * NegY, 3) & Environment.NewLine
            diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto4y * NegZ, 3) & Environment.NewLine

            If Helicoidal = 1 Then
                diamtextoF2 = diamtextoF2 & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtextoF2 = diamtextoF2 & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If

            diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber(-ponto7x * NegY, 3) & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(ponto8y * NegZ, 3) & Environment.NewLine

            ' After flank 2 retracts, the tool returns to ponto1x so the next tooth starts from
            ' the same point as flank 1.
            diamtextoF2 = diamtextoF2 & "( Retorno para ponto inicial )" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto1x * NegY, 3) & Environment.NewLine

            Dim corhelfinal As Double
            ' Rotation that matches one axial pass step on the helix. Example: passo_usi = 2 and
            ' passohel1 = 863.1 give about 0.834° per pass. Spur gears get 0, so V131 stays 0.
            If Helicoidal = 1 Then
                'sl 2.0.3.5... correção de zeramento de erro acumulado
                corhelfinal = 360 * passo_usi / passohel1
            Else
                corhelfinal = 0
            End If
            '----------------------------------------------------------------------------------------------------

            finalCNC = "" 'ver 1.3.1

            ' Closes the tooth loop: advances V137 and turns V132 by one tooth pitch (for example
            ' 18° with Z1 = 20). It then jumps back to NLOP1 until all teeth are done.
            finalCNC = finalCNC & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
            finalCNC = finalCNC & "V137 = V137 + 1" & Environment.NewLine
            finalCNC = finalCNC & "V132 = V132 + [360/" & Z1 & "]" & Environment.NewLine
            finalCNC = finalCNC & "GOTO NLOP1 " & Environment.NewLine
            finalCNC = finalCNC & "NEND1" & Environment.NewLine
            finalCNC = finalCNC & " " & Environment.NewLine

            ' Closes the pass loop: V134 moves down by passo_usi, and V131 is moved by
            ' corhelfinal. The sign follows the direction box, so the flank cut follows the helix
            ' from one pass to the next.
            finalCNC = finalCNC & "V138 = V138 + 1" & Environment.NewLine
            finalCNC = finalCNC & "V134 = [ V134 - " & passo_usi & "]" & Environment.NewLine
            If Invo.sentheldir.Checked = True Then
                finalCNC = finalCNC & "V131 = [ V131 - " & FormatNumber(corhelfinal, 3) & "]" & Environment.NewLine
            Else
                finalCNC = finalCNC & "V131 = [ V131 + " & FormatNumber(corhelfinal, 3) & "]" & Environment.NewLine
            End If
            finalCNC = finalCNC & "GOTO NLOP2 " & Environment.NewLine
            finalCNC = finalCNC & "NEND2" & Environment.NewLine
            finalCNC = finalCNC & " " & Environment.NewLine
            ' After both loops end, the program retracts and writes the closing codes. G120 is
            ' written here whether or not the gear is helical.
            finalCNC = finalCNC & "G00 X200" & Environment.NewLine
            finalCNC = finalCNC & "G126" & Environment.NewLine
            finalCNC = finalCNC & "G175" & Environment.NewLine
            finalCNC = finalCNC & "M109" & Environment.NewLine 'ver 1,0,1,3
            finalCNC = finalCNC & "G136" & Environment.NewLine 'ver 1,0,1,3
            finalCNC = finalCNC & "M146" & Environment.NewLine 'ver 1,0,1,3
            finalCNC = finalCNC & "G00 X2000 " & Environment.NewLine
            finalCNC = finalCNC & "G20 HP=4" & Environment.NewLine
            finalCNC = finalCNC & "M12" & Environment.NewLine
            finalCNC = finalCNC & "G120 " & Environment.NewLine
            finalCNC = finalCNC & " " & Environment.NewLine
            ' M30 ends the program. The comment line after it is the last text in finalCNC.
            finalCNC = finalCNC & "M30" & Environment.NewLine
            finalCNC = finalCNC & "( FIM DO PROGRAMA)" & Environment.NewLine

            ' Runs only after the header, slot, flank and closing texts are all complete.
            Pospfimprograma_1()


        Catch ex As IO.IOException ' 1.0.4.2
            ' Any IOException raised inside the Try, from this routine or from the routines it
            ' calls, gets this message. The routine then returns and writes nothing further.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")

            Exit Sub
        End Try

    End Sub
End Module
