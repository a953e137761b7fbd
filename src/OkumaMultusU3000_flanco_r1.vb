''' <summary>
''' Builds a CNC program that finishes both flanks of gear teeth by involute milling, for spur or
''' helical gears, and leaves the program text in shared strings. CabecalhoCNC holds the header,
''' fundotexto and fundotextoF2 hold the central slot of flank 1 and flank 2, diamtexto and
''' diamtextoF2 hold the involute passes, and finalCNC holds the loop closings and the program end.
''' The routine first maps form options to axis letters and ±1 sign factors, then computes helix
''' angles and writes each block, calling the Posp* routines and the tool-drawing routine in a fixed
''' order. Geometry such as ponto1x, xx1, yy1 and AngAtual is module-level state that is read
''' between those calls. The emitted program writes one pass whose angles are offset by controller
''' variables V131–V139, and wraps it in NLOP/NEND loops that repeat it for every tooth and every
''' axial step.
''' </summary>
Module OkumaMultusU3000_flanco_r1

    ''' <summary>
    ''' Reads the Invo form and module-level geometry (DB1, DB2, casa, Compr_roda, passo_usi, DP1,
    ''' Betarad, DI1, passohel1, Z1 and others), none of which is assigned here, so all must hold
    ''' values before the call. fundotexto, fundotextoF2, diamtexto and diamtextoF2 are only
    ''' appended to, so they keep whatever they held at entry, while CabecalhoCNC and finalCNC are
    ''' reset.
    ''' </summary>
    Public Sub OkumaMultusU3000_flanco_1()

        'Variaveis usadas para modificar o CNC para entender os eixos corretamente
        NegX = -1
        ' Every coordinate is written as its value times the matching Neg factor, so a -1 flips
        ' its sign in the output. Only X starts inverted, set just above; the rotary and helical
        ' factors start at 1 so the option checks below can flip them.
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

        'nomes dos eixos
        NomeX = " Z"
        ' The names carry a leading space so they can be appended straight after a G word. The
        ' program's X and Z are written with each other's letter, so a value computed as X reaches
        ' the controller as Z and vice versa.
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
        ' With sentheldir unchecked the C word becomes "C-", so whatever number or bracketed
        ' expression follows NomeC is preceded by a minus sign.
        If Invo.sentheldir.Checked = True Then
            NomeC = " C"
        Else
            NomeC = " C-"
        End If

        NomeR = " R"

        ' These incremental names open a parenthesis that prts closes; prts holds ")" only when
        ' IncrementalOPT is checked. A rotary word therefore reads like " A=IC([-20.054+V132])" in
        ' incremental mode and " A[-20.054+V132]" in absolute mode.
        NomeAincr = " A=IC("
        NomeBincr = " B=IC("
        NomeCincr = " C=IC("

        ' Nome A2 deve ser apenas para rodas helicoidais
        NomeA2 = " A"
        ' Eixo5 takes one of these names below and is written directly before the helical tilt
        ' angle. The B2 name already holds its own G code and an equals sign, giving a line such
        ' as " G52 BA = 71.110", while A2 and C2 give a bare letter and number.
        NomeB2 = " G52 BA = "
        NomeC2 = " C"

        NomeA2incr = " A=IC("
        NomeB2incr = " B=IC("
        NomeC2incr = " C=IC("

        ' The message box is modal, so generation pauses until the user confirms which machine
        ' profile is in use.
        MsgBox("Usando Okuma Multus U3000 P300s Longitudinal")

        If Invo.RadioButton1.Checked = True Then
            ' The machining diameter may not go below the base diameter of gear 1 or gear 2,
            ' chosen by RadioButton1. A smaller entry is replaced with that base diameter plus
            ' 0.013, so that its rounding to casa decimals stays above it.
            If Invo.Dlimusic.Text < DB1 Then
                ' Comparing the Text string with DB1 makes Visual Basic convert the text to a
                ' number, so non-numeric input raises a conversion error here, outside the Try
                ' block. FormatNumber gets TriState.False for digit grouping, so a corrected value
                ' such as 1234.013 is written without a thousands separator.
                Invo.Dlimusic.Text = FormatNumber(DB1 + 0.013, casa, , , TriState.False)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        Else
            If Invo.Dlimusic.Text < DB2 Then
                Invo.Dlimusic.Text = FormatNumber(DB2 + 0.013, casa, , , TriState.False)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        End If

        ' DivFU is the number of points along each involute: the per-point loop later runs from 1
        ' to DivFU, index 0 holds the start angle, and the slot angle is first stored at index
        ' DivFU. AngAtual and AngAtualF2 must therefore accept indices 0 through DivFU.
        DivFU = Invo.Ndivusic.Text

        'verifica que ajusta variaveis para conseguir fazer os eixos com incremental, inversao e trocar mais negativo
        If Invo.EixoA.Checked = True Then
            ' Each rotary-axis block resolves two independent options: IncrementalOPT switches
            ' EixoNome between the plain name and the "=IC(" name, and InvEixoAng sets the axis
            ' sign factor to -1. EixoABS always gets the plain name. If more than one axis box is
            ' checked, the C block runs last and its names win.
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    'absoluto simples
                    EixoNome = NomeA
                    EixoABS = NomeA
                    NegA = 1
                Else
                    'incremental
                    EixoNome = NomeAincr
                    EixoABS = NomeA
                    NegA = 1
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    'trocar mais negativo
                    EixoNome = NomeA
                    EixoABS = NomeA
                    NegA = -1
                Else
                    'trocar mais negativo e incremental
                    EixoNome = NomeAincr
                    EixoABS = NomeA
                    NegA = -1
                End If
            End If
        End If
        If Invo.EixoB.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    'absoluto simples
                    EixoNome = NomeB
                    EixoABS = NomeB
                    NegA = 1
                Else
                    'incremental
                    EixoNome = NomeBincr
                    EixoABS = NomeB
                    NegA = 1
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    'trocar mais negativo
                    EixoNome = NomeB
                    EixoABS = NomeB
                    NegB = -1
                Else
                    'trocar mais negativo e incremental
                    EixoNome = NomeBincr
                    ' In this branch the inversion comes from NegB, as for the other axes.
                    EixoABS = NomeB
                    NegB = -1
                End If
            End If
        End If
        If Invo.EixoC.Checked = True Then
            If Invo.InvEixoAng.Checked = False Then
                If Invo.IncrementalOPT.Checked = False Then
                    'absoluto simples
                    EixoNome = NomeC
                    EixoABS = NomeC
                    NegC = 1
                Else

                    'incremental
                    EixoNome = NomeCincr
                    EixoABS = NomeC
                    NegC = 1
                End If
            Else
                If Invo.IncrementalOPT.Checked = False Then
                    'trocar mais negativo
                    EixoNome = NomeC
                    EixoABS = NomeC
                    NegC = -1
                Else
                    'trocar mais negativo e incremental
                    EixoNome = NomeCincr
                    EixoABS = NomeC
                    NegC = -1
                End If
            End If
        End If

        ' The helical boxes choose Eixo5, which is used only in the tilt lines written when
        ' Helicoidal = 1, and set their own sign factor. As with the rotary blocks, a later
        ' checked box overrides an earlier one, and with none checked Eixo5 keeps the value it had
        ' at entry.
        If Invo.EixoAHel.Checked = True Then
            If Invo.InvEixoAngHel.Checked = False Then
                Eixo5 = NomeA2
                NegA2 = 1
            Else
                Eixo5 = NomeA2
                NegA2 = -1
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

        '    cortes das rodas
        NegA = NegA * NegB * NegC
        ' Folding the factors into one works because each is ±1: the product is -1 exactly when an
        ' odd number of them are -1. For example, NegB = -1 with the other two at 1 gives NegA =
        ' -1, and from here on every rotary value is multiplied by NegA alone, whichever letter
        ' EixoNome holds.
        NegB2 = NegA2 * NegB2 * NegC2

        If Invo.IncrementalOPT.Checked = True Then
            prts = ")"
        Else
            prts = ""
        End If

        ' Only IOException is caught. Any other error raised below, such as a text conversion
        ' failure or an overflow, leaves the routine with the partial strings built so far.
        Try
            ' Pospini_1 runs before the header and footer strings are cleared, so anything it may
            ' append to CabecalhoCNC or finalCNC is discarded.
            Call Pospini_1()

            CabecalhoCNC = ""
            finalCNC = ""

            Dim j As Integer
            Dim incz As Double
            ' j becomes V133, the number of axial finishing passes. Assigning the Double to an
            ' Integer rounds to nearest with ties to even: Compr_roda = 30 and passo_usi = 4 give
            ' 8.5, stored as 8, while passo_usi = 7 gives 5.29, stored as 5. A zero passo_usi
            ' makes the quotient infinite and the conversion overflow, which the IOException
            ' handler does not catch.
            j = Compr_roda / passo_usi + 1

            'Executa o programa
            'diâmetro da roda 1 e angulo de inclinação
            Dim DE As Double = DB1
            Dim phie As Double
            Dim betae As Double
            ' The lead follows from the pitch diameter and helix angle as π·DP1 / tan β, and the
            ' helix angle at another diameter D is atan(π·D / lead). For DP1 = 100 and β = 20° the
            ' lead is about 863.1, and DE = 94 gives atan(295.3 / 863.1) ≈ 18.89°. betae holds
            ' this angle and tilts the tool for the involute passes.
            Dim passohelDE As Double = DP1 * Math.PI / Tan(Betarad)
            phie = Atan(DE * Math.PI / passohelDE)
            betae = phie * 180 / Math.PI

            'diametro interno e inclinação
            Dim DI As Double = DI1
            Dim phii As Double
            Dim betai As Double
            ' The same lead is recomputed at DI1 to give betai, which tilts the tool for the slot
            ' passes. The angle is smaller at smaller diameters, because π·D shrinks while the
            ' lead stays fixed.
            Dim passohelDI As Double = DP1 * Math.PI / Tan(Betarad)
            phii = Atan(DI * Math.PI / passohelDI)
            betai = phii * 180 / Math.PI

            incz = 360 * passo_usi / passohel1

            ' Header lines are fixed controller codes except where values are concatenated. Each
            ' line ends with Environment.NewLine, and lines holding a single space act as blank
            ' separators.
            CabecalhoCNC = CabecalhoCNC & "G13" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G140" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "(ATENCAO: ZERAR A PECA PELO VAO CONFORME DESENHO NO RODA DENTADA)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            'cabecalho
            CabecalhoCNC = CabecalhoCNC & "( Acabamento do dente M = " & Mn & " Z =" & Z1 & ")" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(FRESAMENTO EVOLVENTE)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "(*************** PONTO ZERO PECA E LIMITE ******)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' These work-zero and limit lines are fixed text and do not depend on any input.
            CabecalhoCNC = CabecalhoCNC & "VSZOX=0.0" & Environment.NewLine                 '; 'Ponto zero peça
            CabecalhoCNC = CabecalhoCNC & "VSZOZ=113+175" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "VSZOW=355.000" & Environment.NewLine    '; 'Ponto zero peça
            CabecalhoCNC = CabecalhoCNC & "VPVLW=VZOFW+1524" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G15 H1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G50 S2000 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G175" & Environment.NewLine               '; 'Unidade Usinagem Habilitada
            CabecalhoCNC = CabecalhoCNC & "G40 G18 G95" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G136" & Environment.NewLine          '; 'Habilita C Caminho Mais Curto
            CabecalhoCNC = CabecalhoCNC & "M109" & Environment.NewLine          '; 'Trava contraponto
            CabecalhoCNC = CabecalhoCNC & "M228 " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G00 X2000" & Environment.NewLine      '; 'Eixo X longe

            CabecalhoCNC = CabecalhoCNC & "G20 HP=4 " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "M960 (EIXO C PELO CAMINHO MAIS CURTO)" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "TD=050030 M323 (T30 - FRESA FRESAMENTO EVOLVENTE)" & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G140 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M109 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G136 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M110 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M146 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G94 " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G15 H1 " & Environment.NewLine
            ' Spindle speed and feed are written unrounded, and the same AVANCOacab is reused as
            ' the F word on every feed move below.
            CabecalhoCNC = CabecalhoCNC & "M13 SB= " & RPMacab & " M242 F" & AVANCOacab & Environment.NewLine


            '-----------------------------------fresa helicoidal orientar eixo B-----------------------------------------------------
            If Helicoidal = 1 Then
                ' Helicoidal = 1 is the only value that enables the helical additions. Any other
                ' value produces spur output, with no tilt lines and zero helix rotation.
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
                CabecalhoCNC = CabecalhoCNC & "G121 " & Environment.NewLine
            End If

            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G00 C0." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G138" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' V131 is the helical C offset and starts at 0. V132 and V136 are tooth angle offsets
            ' that start at half a tooth pitch (9.000 for Z1 = 20). V133 is the pass count j, V134
            ' the axial position of the current pass, and V135 the tooth count. Each loop adds
            ' 360/Z1 per tooth, 18° for Z1 = 20.
            CabecalhoCNC = CabecalhoCNC & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL ) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "( Rasgo central da roda flanco 1 )" & Environment.NewLine


            'orientar eixo B
            If Helicoidal = 1 Then
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
                ' With sentheldir unchecked the slot tilt is 90 - betai, otherwise 90 + betai;
                ' betai = 18.89 gives 71.110 or 108.890.
                If Invo.sentheldir.Checked = False Then
                    'invertido
                    CabecalhoCNC = CabecalhoCNC & "(INCLINAR EIXO B)" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & "G0 X2000" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & Eixo5 & FormatNumber(90 - betai, 3) & Environment.NewLine
                Else
                    CabecalhoCNC = CabecalhoCNC & "(INCLINAR EIXO B)" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & "G0 X2000" & Environment.NewLine
                    CabecalhoCNC = CabecalhoCNC & Eixo5 & FormatNumber(90 + betai, 3) & Environment.NewLine
                End If
                CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            End If

            '-----------------------------------------------------------------------------------------------------

            'ALTERAÇÃO PRA ROTINA USAR DUAS FERRAMENTAS NO MESMO PROGRAMA
            'ajustar o programa para sempre gerar o codigo com flanco 1 e flanco 2

            Call Pospras_1()

            '-----------------------------------fresa helicoidal----------------------------------------
            Dim angZinico_rasgo As Double
            Dim angZfim_rasgo As Double
            If Helicoidal = 1 Then
                ' angZinico_rasgo is the helix rotation over the axial distance Zini_rasgo,
                ' 360·Zini_rasgo / lead, and angZfim_rasgo is the rotation over -Zini_ABS +
                ' Compr_roda + Sobre_corte. For example, Zini_rasgo = 5 with a lead of 863.1 gives
                ' 2.086°. For a spur gear both are 0, so the slot feed is a straight axial cut at
                ' a fixed angle.
                angZinico_rasgo = 360 * Zini_rasgo / passohelDI
                angZfim_rasgo = 360 * (-Zini_ABS + Compr_roda + Sobre_corte) / passohelDI
            Else
                angZinico_rasgo = 0
                angZfim_rasgo = 0
            End If

            'flanco dois -------------------------------------------------------------
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & Environment.NewLine

            '--------------------------------------------------------------------------------------------
            fundotexto = fundotexto & " " & Environment.NewLine

            ' DUI sets the slot's radial position, DUI / 2 + DLRF, and later becomes p1dx for the
            ' drawing.
            DUI = Invo.DUIc.Text

            ' The slot loops for both flanks are written only when Planoxyz is checked. Otherwise
            ' fundotexto gets just a blank line and fundotextoF2 just its heading.
            If Invo.Planoxyz.Checked Then
                ' V139 counts teeth from 1, and the IF jumps to NEND3 once V139 exceeds V135, so
                ' the block between the labels runs once per tooth, Z1 times.
                fundotexto = fundotexto & "V139=1 (CONTADOR INICIO=1)" & Environment.NewLine
                fundotexto = fundotexto & "NLOP3 " & Environment.NewLine
                fundotexto = fundotexto & "IF [V139 GT V135] NEND3" & Environment.NewLine
                fundotexto = fundotexto & " " & Environment.NewLine

                AngAnterior = 0

                ' The slot angle is stored at index DivFU of AngAtual. It seeds the flank-2 slot
                ' angle below and is converted to radians for the drawing call.
                AngAtual(DivFU) = (-1) * AngAtualcentral
                If Invo.IncrementalOPT.Checked = True Then
                    AngAtual(DivFU) = AngAtual(DivFU) + AngAnterior
                End If

                ' The approach uses three rapids: Y to -ponto1x together with the axial start
                ' -Zini_rasgo, then NomeZ to ponto1y, then a combined move to ponto2. The rotary
                ' axis is positioned only in the move after these.
                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-ponto1x * NegY, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotexto = fundotexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine


                ' ajuste rasgo
                fundotexto = fundotexto & "G0" & NomeY & FormatNumber(-(DUI / 2 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1central * NegZ, 3) & EixoNome & "[" & FormatNumber((AngAtual(DivFU) + angZinico_rasgo) * NegA, 3) & "+V136]" & prts & Environment.NewLine
                ' The feed runs axially from -Zini_rasgo to -(Zini_ABS - Compr_roda -
                ' Sobre_corte), while the rotary word moves from the slot angle plus
                ' angZinico_rasgo to the slot angle minus angZfim_rasgo, so on a helical gear
                ' rotation and axial motion follow the helix together. The rapid before it placed
                ' Y at -(DUI / 2 + DLRF). Each angle is a fixed number plus V136 in brackets, so
                ' the controller adds the current tooth offset at run time.
                fundotexto = fundotexto & "G1" & NomeX & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) & EixoNome & "[" & FormatNumber((AngAtual(DivFU) - angZfim_rasgo) * NegA, 3) & "+V136]" & prts & " F" & AVANCOacab & Environment.NewLine

                ' NomeZ returns to the ponto1y approach level before the counter update and the
                ' jump back to the loop start.
                fundotexto = fundotexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine
                fundotexto = fundotexto & " " & Environment.NewLine
                ' ajuste da rampa de retorno
                fundotexto = fundotexto & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
                ' V139 counts the tooth, and V136 adds one tooth pitch, 360/Z1, to every angle of
                ' the next repetition; with Z1 = 20 the second tooth runs 18° after the first.
                fundotexto = fundotexto & "V139 = V139 + 1" & Environment.NewLine
                fundotexto = fundotexto & "V136 = V136 + [360/" & Z1 & "]" & Environment.NewLine
                fundotexto = fundotexto & "GOTO NLOP3 " & Environment.NewLine
                fundotexto = fundotexto & "NEND3" & Environment.NewLine
                fundotexto = fundotexto & " " & Environment.NewLine

                'outro rasgo---------------------------------------------------------------------------------
                fundotexto = fundotexto & "( Rasgo central da roda flanco 2 )" & Environment.NewLine
                fundotexto = fundotexto & " " & Environment.NewLine
                '-----------------------------------fresa helicoidal--------------------------

                fundotexto = fundotexto & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL ) " & Environment.NewLine
                ' These variables are written again because the first loop left V136 a full turn
                ' past its start (Z1 steps of 360/Z1). V139 is reset separately at the start of
                ' the NLOP4 block.
                fundotexto = fundotexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
                fundotexto = fundotexto & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
                fundotexto = fundotexto & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine
                fundotexto = fundotexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
                fundotexto = fundotexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine
                fundotexto = fundotexto & " " & Environment.NewLine

                'flanco 2 ----- ajuste angAtualF2(DivFU) para 180 grau mais angAtual(DivFU)

                '-----------------------------var principais flanco2
                AngAnteriorF2 = AngAtual(DivFU)

                ' Flank 2 of the slot starts half a turn from flank 1. Absolute mode gives 180
                ' plus the flank-1 slot angle, so -12.5 becomes 167.5, while incremental mode
                ' leaves 180, the step from where flank 1 ended.
                AngAtualF2(DivFU) = 180 + AngAnteriorF2
                If Invo.IncrementalOPT.Checked = True Then
                    AngAtualF2(DivFU) = AngAtualF2(DivFU) - AngAnteriorF2
                End If

                '-----------------------------------fresa helicoidal orientar eixo B-----------------------------------------------------
                If Helicoidal = 1 Then
                    fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                    ' The flank-2 tilt uses the opposite sentheldir test from flank 1, so for the
                    ' same setting the two flanks tilt to opposite sides of 90°, at 90 ± betai.
                    If Invo.sentheldir.Checked = True Then
                        'invertido
                        fundotextoF2 = fundotextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 Z80" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 X2000" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & Eixo5 & FormatNumber(90 - betai, 3) & Environment.NewLine
                    Else
                        fundotextoF2 = fundotextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 Z80" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & "G0 X2000" & Environment.NewLine
                        fundotextoF2 = fundotextoF2 & Eixo5 & FormatNumber(90 + betai, 3) & Environment.NewLine
                    End If
                    fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                End If
                '-----------------------------------------------------------------------------------------------------
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                ' NLOP4 repeats the NLOP3 pattern with ponto5 and ponto6 for the approach, and
                ' V139 again counts teeth from 1.
                fundotextoF2 = fundotextoF2 & "V139=1 (CONTADOR INICIO=1)" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "NLOP4 " & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "IF [V139 GT V135] NEND4" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine

                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber(-ponto5x * NegY, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0" & NomeZ & FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine

                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & FormatNumber(-Zini_rasgo * NegX, 3) & Environment.NewLine


                ' ajuste rasgo
                fundotextoF2 = fundotextoF2 & "G0" & NomeY & FormatNumber((DUI / 2 + DLRF) * NegY, 3) & NomeZ & FormatNumber(yy1central * NegZ, 3) & EixoNome & "[" & FormatNumber((AngAtualF2(DivFU) + angZinico_rasgo) * NegA, 3) & "+V136]" & prts & Environment.NewLine
                ' The rapid just before sets the slot's radial Y to +(DUI / 2 + DLRF) instead of
                ' negative, so flank 2 is cut from the opposite side of the axis. It uses the same
                ' axial stroke and helix rotation as flank 1.
                fundotextoF2 = fundotextoF2 & "G1" & NomeX & FormatNumber(-(Zini_ABS - Compr_roda - Sobre_corte) * NegX, 3) & EixoNome & "[" & FormatNumber((AngAtualF2(DivFU) - angZfim_rasgo) * NegA, 3) & "+V136]" & prts & " F" & AVANCOacab & Environment.NewLine

                fundotextoF2 = fundotextoF2 & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine

                ' ajuste da rampa de retorno
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "V139 = V139 + 1" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "V136 = V136 + [360/" & Z1 & "]" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "GOTO NLOP4 " & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "NEND4" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine

            End If

            ' Corte rasgo de separação

            If Helicoidal = 1 Then
                ' In helical mode the slot section ends with G120 and an absolute rapid of C to 0,
                ' so the involute passes start from a known C position.
                fundotextoF2 = fundotextoF2 & "G120" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G90 G00 C0.0" & Environment.NewLine
                fundotextoF2 = fundotextoF2 & " " & Environment.NewLine
            End If

            '---------------------------------------------------------------------------------------------------------
            p1dx = DUI / 2
            ' angdf is the slot angle in radians (-12.5° gives -0.2182) and is set together with
            ' p1dx and corsimu before the drawing call. RBF162 selects which of the two drawing
            ' routines runs, and the same choice is made again after the involute start points.
            angdf = AngAtual(DivFU) * (Math.PI) / 180
            corsimu = 6
            If Invo.RBF162.Checked = False Then
                Call Desenha_fer_1()
            Else
                Call DeseDesenha_fer162_1()
            End If

            ' diamtexto holds flank 1 as two nested controller loops: NLOP2 over axial passes
            ' (V138 up to V133) and, inside it, NLOP1 over teeth (V137 up to V135). These lines
            ' set the starting values.
            diamtexto = diamtexto & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL) " & Environment.NewLine
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine

            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & "V138=1 (CONTADOR INICIO=1)" & Environment.NewLine
            diamtexto = diamtexto & "NLOP2 " & Environment.NewLine
            diamtexto = diamtexto & "IF [V138 GT V133] NEND2" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            ' (REPETIR AQUI ONDE COMEÇA O CICLO PARA REPETIR ROTAÇÃO EIXO C)
            diamtexto = diamtexto & " " & Environment.NewLine

            ' V132 and V136 are reset on each axial pass, so every pass starts again at the first
            ' tooth. V131 and V134, which the loop end advances, keep their accumulated values.
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine


            '-----------------------------------fresa helicoidal--------------------------

            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            ' V137 is reset on each axial pass, before NLOP1, so the tooth loop runs through all
            ' V135 teeth again for every pass.
            diamtexto = diamtexto & "V137=1 (CONTADOR INICIO=1)" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            '-----------------------------------fresa helicoidal orientar eixo B-----------------------------------------------------
            If Helicoidal = 1 Then
                diamtexto = diamtexto & " " & Environment.NewLine
                ' The involute tilt uses betae, the helix angle at DB1, instead of betai used for
                ' the slot. It is written inside the outer loop, so it repeats on every axial
                ' pass.
                If Invo.sentheldir.Checked = False Then
                    'invertido
                    diamtexto = diamtexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtexto = diamtexto & "G0 Z80" & Environment.NewLine
                    diamtexto = diamtexto & "G0 X2000" & Environment.NewLine
                    diamtexto = diamtexto & Eixo5 & FormatNumber(90 - betae, 3) & Environment.NewLine
                Else
                    diamtexto = diamtexto & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtexto = diamtexto & "G0 Z80" & Environment.NewLine
                    diamtexto = diamtexto & "G0 X2000" & Environment.NewLine
                    diamtexto = diamtexto & Eixo5 & FormatNumber(90 + betae, 3) & Environment.NewLine
                End If
                diamtexto = diamtexto & " " & Environment.NewLine
            End If
            '-----------------------------------------------------------------------------------------------------


            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "NLOP1 " & Environment.NewLine
            diamtexto = diamtexto & "IF [V137 GT V135] NEND1" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine


            ' The flank-1 start angle combines three radian values and converts them to degrees:
            ' afinal = 0.5, phiK1rad = 0.1 and AFferrrad = 0.05 give 0.35 rad, or 20.054°. It is
            ' written below as its negation times NegA, plus V132.
            AngAtual(0) = (afinal - phiK1rad - AFferrrad) * 180 / Math.PI

            diamtexto = diamtexto & "( Inicio corte evolvente Flanco 1 )" & Environment.NewLine

            ' The axial coordinate is written as [V134] instead of a number, so the controller
            ' substitutes the current pass position, which drops by passo_usi at the end of each
            ' outer loop.
            diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto1x * NegY, 3) & NomeX & "[V134]" & Environment.NewLine

            diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto1y * NegZ, 3) & Environment.NewLine
            ' Both branches approach the same way. The helical branch writes the rotary move with
            ' NomeC2 and adds V131, the accumulated helix offset, while the spur branch uses
            ' EixoNome and V132 only.
            If Helicoidal = 1 Then
                diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeC2 & "[" & FormatNumber(-AngAtual(0) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                ' The feed into the flank goes to Y = -(xx1 + DLRF) at the finishing feed, using
                ' xx1 as it stands after Pospras_1 and the first drawing call.
                diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            Else
                diamtexto = diamtexto & "G0" & NomeY & FormatNumber(-ponto2x * NegY, 3) & NomeZ & FormatNumber(ponto2y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto2y * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(0) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            End If

            '-----------------------------------fresa helicoidal orientar eixo B-----------------------------------------------------
            If Helicoidal = 1 Then
                diamtextoF2 = diamtextoF2 & " " & Environment.NewLine
                ' Like the flank-2 slot, this tilt uses the opposite sentheldir test from flank 1,
                ' so the two involute flanks tilt to opposite sides of 90°.
                If Invo.sentheldir.Checked = True Then
                    'invertido
                    diamtextoF2 = diamtextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 Z80" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 X2000" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & Eixo5 & FormatNumber(90 - betae, 3) & Environment.NewLine
                Else
                    diamtextoF2 = diamtextoF2 & "(INCLINAR EIXO B)" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 Z80" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & "G0 X2000" & Environment.NewLine
                    diamtextoF2 = diamtextoF2 & Eixo5 & FormatNumber(90 + betae, 3) & Environment.NewLine
                End If
                diamtextoF2 = diamtextoF2 & " " & Environment.NewLine
            End If
            '-----------------------------------------------------------------------------------------------------

            'Conta resto AngAtual(0) e AngAtualF2(0)
            '--------------------------------------------------------------------------------------------------
            AngAnterior = AngAtual(0)
            ' Flank 2 mirrors the start angle about 90°: π minus the flank-1 angle, converted to
            ' degrees, equals 180 - AngAtual(0), so 20.054° becomes 159.946°.
            AngAtualF2(0) = (3.141592653589793 - (afinal - phiK1rad - AFferrrad)) * 180 / Math.PI

            'segundo flanco
            diamtextoF2 = diamtextoF2 & " " & Environment.NewLine
            ' NLOP6 reuses V137 as its tooth counter. It opens in diamtextoF2 and closes in
            ' finalCNC, and its outer loop NLOP5 opens at the end of diamtexto, so the three
            ' strings form valid loops only in the order diamtexto, diamtextoF2, finalCNC.
            diamtextoF2 = diamtextoF2 & "NLOP6 " & Environment.NewLine
            diamtextoF2 = diamtextoF2 & "IF [V137 GT V135] NEND6" & Environment.NewLine
            diamtextoF2 = diamtextoF2 & " " & Environment.NewLine

            diamtextoF2 = diamtextoF2 & "( Inicio corte evolvente Flanco 2 )" & Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto5x * NegY, 3) & NomeX & "[V134]" & Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(ponto5y * NegZ, 3) & Environment.NewLine

            diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine


            ' Unlike flank 1, flank 2 plunges NomeZ to yy1 rather than to a ponto height, and
            ' feeds Y to +(xx1 + DLRF), the mirror of flank 1's negative Y.
            If Helicoidal = 1 Then
                diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(yy1 * NegZ, 3) & NomeC2 & "[" & FormatNumber(-AngAtualF2(0) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            Else
                '--------------------diametro da ferramenta ao contrario e ZINI -----------------------------------------------
                diamtextoF2 = diamtextoF2 & "G0" & NomeY & FormatNumber(-ponto6x * NegY, 3) & NomeZ & FormatNumber(ponto6y * NegZ, 3) & NomeX & "[V134]" & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(yy1 * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(0) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & " F" & AVANCOacab & Environment.NewLine
            End If

            AngAnteriorF2 = AngAtualF2(0)

            '------------------------------------------desenha proxima perna
            corsimu = 4
            If Invo.RBF162.Checked = False Then
                Call Desenha_fer_1()
            Else
                Call DeseDesenha_fer162_1()
            End If
            '---------------------------------------------------------------------------------------------------------

            Dim angZinic As Double
            ' Each division step interleaves the flanks. Pospmeio_1 runs before the flank-1 point
            ' is written from xx1, yy1 and AngAtual(deltav1), then Pospmeio_2 runs before the
            ' flank-2 point, which reads the same xx1 and yy1 with Y mirrored, and Pospmeio2fim_1
            ' runs last. With DivFU below 1, no points are written.
            For deltav1 = 1 To DivFU
                Call Pospmeio_1()
                If Helicoidal = 1 Then
                    diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber((yy1) * NegZ, 3) & NomeC2 & "[" & FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                Else
                    diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-(xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber((yy1) * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtual(deltav1) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                End If

                'segundo flanco
                Call Pospmeio_2()
                If Helicoidal = 1 Then
                    diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber((yy1) * NegZ, 3) & NomeC2 & "[" & FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+V132+V131]" & prts & Environment.NewLine
                Else
                    diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber((xx1 + DLRF) * NegY, 3) & NomeZ & FormatNumber((yy1) * NegZ, 3) & EixoNome & "[" & FormatNumber(-AngAtualF2(deltav1) * NegA, 3) & "+V132]" & prts & Environment.NewLine
                End If
                Call Pospmeio2fim_1()

                ' When errdb1 is 1 after a step, Pospmeio_3 is called and the loop ends early, so
                ' both flanks stop at the same division and the remaining indices produce no
                ' moves.
                If errdb1 = 1 Then
                    Call Pospmeio_3()
                    Exit For
                End If
            Next deltav1

            ' FolgaRC adds clearance to the final Z; yy1final = 40 and FolgaRC = 0.5 write 40.500
            ' times NegZ.
            FolgaRC = Invo.FolgaRCc.Text
            If Helicoidal = 1 Then
                diamtexto = diamtexto & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtexto = diamtexto & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If

            ' After the final Z move, Y moves out to -ponto3x and NomeZ rapids to ponto4y before
            ' the loop tail moves on to the next tooth.
            diamtexto = diamtexto & "G1" & NomeY & FormatNumber(-ponto3x * NegY, 3) & Environment.NewLine

            'ENCERRAMENTO PARA AVANÇAR EIXO C E EIXO Z
            diamtexto = diamtexto & "G0" & NomeZ & FormatNumber(ponto4y * NegZ, 3) & Environment.NewLine
            ' angZinic is the helix rotation for one axial step, 360·passo_usi / passohel1;
            ' passo_usi = 2 with passohel1 = 863.1 gives 0.834°. Spur gears get 0, so V131 never
            ' changes.
            If Helicoidal = 1 Then
                angZinic = 360 * passo_usi / passohel1

            Else
                angZinic = 0
            End If

            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
            diamtexto = diamtexto & "V137 = V137 + 1" & Environment.NewLine
            diamtexto = diamtexto & "V132 = V132 + [360/" & Z1 & "]" & Environment.NewLine
            diamtexto = diamtexto & "GOTO NLOP1 " & Environment.NewLine
            diamtexto = diamtexto & "NEND1" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            ' The inner loop has ended. The outer loop now counts the pass, lowers V134 by
            ' passo_usi (written unrounded), and shifts V131 by angZinic, so the next pass meets
            ' the helix at its new axial position.
            diamtexto = diamtexto & "V138 = V138 + 1" & Environment.NewLine
            diamtexto = diamtexto & "V134 = [ V134 - " & passo_usi & "]" & Environment.NewLine
            ' The sign of the V131 step follows sentheldir, turning the C offset with the hand of
            ' the helix: checked subtracts angZinic on each pass, unchecked adds it.
            If Invo.sentheldir.Checked Then
                diamtexto = diamtexto & "V131 = [ V131 - " & FormatNumber(angZinic, 3) & "]" & Environment.NewLine
            Else
                diamtexto = diamtexto & "V131 = [ V131 + " & FormatNumber(angZinic, 3) & "]" & Environment.NewLine
            End If
            diamtexto = diamtexto & "GOTO NLOP2 " & Environment.NewLine
            diamtexto = diamtexto & "NEND2" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            ' After both flank-1 loops, G120 and an absolute rapid to C0 return C to zero before
            ' flank 2.
            diamtexto = diamtexto & "G120" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C0." & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            ' Flank 2 needs its own start values because flank 1 left V131 and V134 moved by j
            ' passes; with j = 8 and passo_usi = 2, V134 ended at -16.
            diamtexto = diamtexto & "V131 = " & FormatNumber(0, 3) & " ( DESLOCAMENTO EIXO C HELICOIDAL) " & Environment.NewLine
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V134 = 0 ( Z DO PRIMEIRO PASSE DE ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & " " & Environment.NewLine
            ' NLOP5 opens here as the outer loop for flank 2, but its closing labels are written
            ' in finalCNC.
            diamtexto = diamtexto & "V138=1 (CONTADOR INICIO=1)" & Environment.NewLine
            diamtexto = diamtexto & "NLOP5 " & Environment.NewLine
            diamtexto = diamtexto & "IF [V138 GT V133] NEND5" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & "V132 = " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V133 = " & j & " ( NUMERO PASSES ACABAMENTO) " & Environment.NewLine
            diamtexto = diamtexto & "V136 =  " & FormatNumber(180 / Z1, 3) & " ( MESMO PONTO ZERO DO DESBASTE) " & Environment.NewLine
            diamtexto = diamtexto & "V135 = " & Z1 & " ( NUMERO DE DENTES ) " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            diamtexto = diamtexto & "G121" & Environment.NewLine
            diamtexto = diamtexto & "G90 G00 C[V132]" & Environment.NewLine
            diamtexto = diamtexto & " " & Environment.NewLine

            ' diamtexto ends by resetting V137 inside NLOP5, just before the flank-2 tilt and
            ' NLOP6 that open diamtextoF2.
            diamtexto = diamtexto & "V137=1 (CONTADOR INICIO=1)" & Environment.NewLine

            If Helicoidal = 1 Then
                ' These moves follow the per-division points in diamtextoF2: Z out to yy1final +
                ' FolgaRC, Y to -ponto7x, then a rapid to ponto8y, mirroring the flank-1 exit.
                diamtextoF2 = diamtextoF2 & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            Else
                diamtextoF2 = diamtextoF2 & "G1" & NomeZ & FormatNumber((yy1final + FolgaRC) * NegZ, 3) & Environment.NewLine
            End If
            diamtextoF2 = diamtextoF2 & "G1" & NomeY & FormatNumber(-ponto7x * NegY, 3) & Environment.NewLine

            'ENCERRAMENTO PARA AVANÇAR EIXO C E EIXO Z

            diamtextoF2 = diamtextoF2 & "G0" & NomeZ & FormatNumber(ponto8y * NegZ, 3) & Environment.NewLine

            ' angZinic gets the same value as for flank 1, since passo_usi and passohel1 have not
            ' changed.
            If Helicoidal = 1 Then
                angZinic = 360 * passo_usi / passohel1
            Else
                angZinic = 0
            End If
            ' (REPETIR AQUI ONDE COMEÇA O CICLO PARA REPETIR ROTAÇÃO EIXO C)
            finalCNC = ""
            ' finalCNC is rebuilt from empty. It first closes NLOP6 and NLOP5 in the same pattern
            ' as the end of the flank-1 loops, then adds the program end.
            finalCNC = finalCNC & " " & Environment.NewLine
            finalCNC = finalCNC & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
            finalCNC = finalCNC & "V137 = V137 + 1" & Environment.NewLine
            finalCNC = finalCNC & "V132 = V132 + [360/" & Z1 & "]" & Environment.NewLine
            finalCNC = finalCNC & "GOTO NLOP6 " & Environment.NewLine
            finalCNC = finalCNC & "NEND6" & Environment.NewLine
            finalCNC = finalCNC & " " & Environment.NewLine
            finalCNC = finalCNC & "V138 = V138 + 1" & Environment.NewLine
            finalCNC = finalCNC & "V134 = [ V134 - " & passo_usi & "]" & Environment.NewLine
            If Invo.sentheldir.Checked Then
                finalCNC = finalCNC & "V131 = [ V131 - " & FormatNumber(angZinic, 3) & "]" & Environment.NewLine
            Else
                finalCNC = finalCNC & "V131 = [ V131 + " & FormatNumber(angZinic, 3) & "]" & Environment.NewLine
            End If
            finalCNC = finalCNC & "GOTO NLOP5 " & Environment.NewLine
            finalCNC = finalCNC & "NEND5" & Environment.NewLine

            finalCNC = finalCNC & " " & Environment.NewLine

            finalCNC = finalCNC & "G00 X200" & Environment.NewLine               '; 'Eixo X longe


            'GERA O G-code de saída



            'Ajuste função fim de programa.
            finalCNC = finalCNC & "G120" & Environment.NewLine
            finalCNC = finalCNC & "M109" & Environment.NewLine           '; 'Desfaz Trava contraponto
            finalCNC = finalCNC & "G136" & Environment.NewLine          '; 'Desabilita C Caminho Mais Curto
            finalCNC = finalCNC & "G126" & Environment.NewLine
            finalCNC = finalCNC & "G175" & Environment.NewLine
            finalCNC = finalCNC & "M146" & Environment.NewLine
            finalCNC = finalCNC & "G00 X2000 " & Environment.NewLine    '           '; 'Eixo X LONGE
            finalCNC = finalCNC & "G20 HP=4" & Environment.NewLine

            finalCNC = finalCNC & "M12" & Environment.NewLine

            finalCNC = finalCNC & " " & Environment.NewLine

            ' M30 is the standard program-end code, and the parenthesized line after it is a
            ' comment for the operator.
            finalCNC = finalCNC & "M30" & Environment.NewLine
            finalCNC = finalCNC & "( FIM DO PROGRAMA)" & Environment.NewLine

            ' Pospfimprograma_1 runs only after every string is complete; if any step above
            ' throws, it is never called.
            Call Pospfimprograma_1()
        Catch ex As IO.IOException
            ' The message refers to a DXF file held open by another program, and it is shown for
            ' any IOException raised by the calls inside the Try.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")
        End Try
    End Sub


End Module
