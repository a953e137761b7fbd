''' <summary>
''' Builds a finishing program for a numerically controlled machine and, in the same pass, a DXF
''' outline of the profile. Every input comes from the Invo and Folha1 form controls and from shared
''' values such as DB1, Z1, X1, Betarad and evoapf. A start point at DE1 and a point at the
''' machining-limit diameter are computed first. The loop then steps the diameter down from DE1
''' toward DI1 in DivFU equal steps, turning each step into a rotated, offset point with an axis
''' angle. Each point is appended as a G1 block to Flanco1 and to a mirrored Flanco2, and a mirrored
''' pair of DXF LINEs joins it to the previous point. The header, optional central-slot passes, both
''' flanks and the closing loop counters are then joined, put on the clipboard and shown in LOGform,
''' overwriting shared strings such as CabecalhoCNC, fundotexto, finalCNC and the values EixoNome,
''' XC, YC and yy1final.
''' </summary>
Module GROB
    Public Sub Grob_siemens840D()
        ' MsgBox is modal, so no calculation starts until the user dismisses it.
        MsgBox("Usando GROB")

        ' The machining limit must not fall below DB1, the base diameter that every calculation
        ' below uses whichever gear is chosen, because a ratio of base diameter to DiamLim above
        ' 1 makes Math.Acos return NaN. Text is converted to Double for the comparison, so empty
        ' or non-numeric text raises InvalidCastException before anything is written.
        If Invo.Dlimusic.Text < DB1 Then
            ' casa is passed as the digit count, so the box shows DB1 rounded to that many
            ' decimals. Dlimusi and DiamLim are both read back from this box further down, so the
            ' corrected value is the one they use.
            Invo.Dlimusic.Text = FormatNumber(DB1, casa)
            MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
        End If

        ' DivFU sets the number of diameter steps the loop takes and the upper bound of every
        ' per-step array declared below, so each array holds DivFU + 1 elements.
        DivFU = Invo.Ndivusic.Text
        ' Each checked axis box overwrites EixoNome and EixoABS, so if several are checked the
        ' last one tested wins (C over B over A); if none is checked, both keep what they held
        ' before. EixoNome goes before every angle in G1 blocks and EixoABS before absolute G0
        ' positions. In incremental mode EixoNome opens an IC( that PARENT closes, giving e.g. "
        ' A=IC(2.500)".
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
                ' Inverting the axis puts a minus sign in front of every value written, e.g. "
                ' -A2.500" absolute or " A=IC(-2.500)" incremental.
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
        ' The same last-checked-wins rule picks the letter and sign of Eixo5 from the separate
        ' helical-axis controls; no IC( form is built for it.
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

        Dim PARENT As String
        PARENT = ""
        ' PARENT is appended after every angle written with EixoNome, so it must close exactly the
        ' parenthesis EixoNome opens in incremental mode and stay empty in absolute mode.
        If Invo.IncrementalOPT.Checked = True Then
            PARENT = PARENT & ")"
        Else
            PARENT = ""
        End If
        ' Index 0 of these arrays holds the start point at DE1 and index nd the point after nd
        ' diameter steps. M and M11 end up holding the placed x and y of each point, and DBEXTR1
        ' and DBEXTR2 hold the axis angles for flank 1 and flank 2.
        Dim DIAM_USI(DivFU), DISTUS(DivFU), M(DivFU), M11(DivFU), M12(DivFU), ALFAT(DivFU) As Double
        Dim DISTUS01 As Double
        Dim DBEXTR1(DivFU) As Double
        Dim DISTUS02 As Double
        Dim DBEXTR2(DivFU) As Double
        Dim Flanco1 As String = ""
        Dim Flanco2 As String = ""
        Dim limite As Integer = 0
        Dim sinal As Integer = 0
        Dim anguloauxiliar(DivFU) As Double
        Dim invAlfa, ANGLEA1, alfaDiam, razaoDB, INV, ang1, ang2, gamar1, gamar2, AFAs, ALFAS, DiamFerr, RaioFerr, ComprRoda As Double
        ' These text-to-Double conversions throw InvalidCastException on empty or non-numeric
        ' text, before the DXF file is created.
        Dim angHelice As Double = Invo.EixoB_helc.Text
        ComprRoda = Invo.Compr_rodac.Text
        DiamFerr = Invo.Dferrc.Text
        Rcferr = Invo.Rcferrc.Text
        RaioFerr = DiamFerr / 2
        ' AFferrc is halved and converted to radians, e.g. 40 gives 20° and ALFAS = 0.349. ALFAS
        ' is subtracted from every placement angle PhiB and again in every axis angle below.
        AFAs = Invo.AFferrc.Text
        AFAs = AFAs / 2
        ALFAS = AFAs * Math.PI / 180
        ' Dlimusi is the floor for the loop's stepped diameter. Because the check above keeps it
        ' at or above DB1, the ratio DB1 / DIAM_USI stays at or below 1 once a diameter is
        ' clamped.
        Dlimusi = Invo.Dlimusic.Text

        ' The clipboard is emptied before any calculation, so if a later conversion or the file
        ' creation fails, the clipboard is left empty rather than holding an earlier program.
        Clipboard.Clear()
        ' CreateText creates or overwrites the file. The Using block disposes the writer even when
        ' an exception escapes, leaving whatever had been written up to that point.
        Using FILEW1 As IO.StreamWriter = IO.File.CreateText(caminho & nomearq & "invo.DXF")
            Dim rt1, ri1 As Double
            Dim textox, textoy, textox2, textoy2 As String
            Dim COG, PhiB, Raiz, distasegc, Zfin_feed, passo, Zini_feed, SU, YL, YR, ZOUT, YL2, ZIN, ZOUT2, colX1, colX2, colX3, linZ1, colX4, YL4, YR4, ZIN2, colX6, colX7, linZ4, colX8, colX9, colX10, linZ5, colX11, xacab, yacab, DiamLim, angAcab, PhiB2, Raiz2, xRasgo, zRasgo As Double

            ' The DXF has no header and opens straight with the ENTITIES section. Group code 0
            ' precedes each entity type, 5 a handle, 8 the layer, 10/20 the start x and y, 11/21
            ' the end x and y, 31 the end z, and 40 a radius or text height.
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("SECTION")
            FILEW1.WriteLine("2")
            FILEW1.WriteLine("ENTITIES")

            DE1 = Folha1.DE1c.Text
            DE2 = Folha1.DE2c.Text
            DI1 = Folha1.DI1c.Text
            DI2 = Folha1.DI2c.Text
            DIAM_USI(0) = DE1
            DISTUS(0) = DE2
            ' rt1 is the diameter step. DE1 = 100, DI1 = 80 and DivFU = 10 give rt1 = 2, so the
            ' loop visits 98, 96, … 80 unless the limit diameter stops it first.
            rt1 = (DE1 - DI1) / DivFU
            ri1 = (DE2 - DI2) / DivFU

            Flanco1 = Flanco1 & "( Dados da roda flanco 1 )" & System.Environment.NewLine

            Flanco2 = Flanco2 & "( Dados da roda flanco 2 )" & System.Environment.NewLine

            ' Start point at DE1: alfaDiam = Acos(DB1 / D), and invAlfa = tan(alfaDiam) − alfaDiam
            ' is the involute function of that angle. gamar1 scales tan(Betarad) by D / DP1 before
            ' the arctangent, so with Betarad = 0 it is 0 and the cosine terms below equal 1.
            razaoDB = DB1 / DIAM_USI(0)
            alfaDiam = Math.Acos(razaoDB)
            invAlfa = Math.Tan(alfaDiam) - alfaDiam
            gamar1 = Math.Atan(Math.Tan(Betarad) * (DIAM_USI(0) / DP1))
            gamar2 = Math.Tan(gamar1) - gamar1

            ' INV is an angle in radians. With X1 = 0 and evoapf = 0 it reduces to π / (2·Z1) −
            ' invAlfa; Z1 = 20 gives 0.0785 − invAlfa.
            INV = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - invAlfa
            ' With gamar1 = 0 the pair reduces to D/2·sin(INV) and D/2·cos(INV): D = 100 and INV =
            ' 0.1 give M = 4.992 and M11 = 49.750, a point on the circle of diameter D at INV from
            ' the y axis.
            M(0) = DIAM_USI(0) * (Math.Sin(INV * (Math.Cos(gamar1) ^ 3)) / ((Math.Cos(gamar1)) ^ 2)) / 2
            M11(0) = DIAM_USI(0) * Math.Cos(INV) / 2
            ang1 = INV * 180 / Math.PI
            ang2 = alfaDiam * 180 / Math.PI
            ANGLEA1 = INV
            ' Raiz is that point's distance from the centre. PhiB simplifies to alfaDiam − ALFAS,
            ' the angle from the x axis at which the same distance is laid out again below.
            Raiz = Math.Sqrt((M(0) ^ 2) + (M11(0) ^ 2))
            COG = Math.Atan(M(0) / M11(0))
            PhiB = Math.PI / 2 - (Math.PI / 2 - alfaDiam) - ALFAS

            ' The offset (XC, YC) is (Rcferr·sin θ − Rcferr, Rcferr·cos θ − Rcferr) with θ = PhiB
            ' − INV − ALFAS; θ = 0 and Rcferr = 2 give (−2, 0). XC and YC are shared and are
            ' overwritten at every point.
            XCR = Rcferr * Math.Sin(PhiB - INV - ALFAS)
            YCR = Rcferr * Math.Cos(PhiB - INV - ALFAS)
            XC = XCR - Rcferr
            YC = YCR - Rcferr

            ' The point is rebuilt at angle PhiB with radius Raiz and then shifted by the offset.
            ' These index-0 values are also the DXF start of the first LINE pair.
            M(0) = (Math.Cos(PhiB)) * (Raiz) + XC
            M11(0) = (Math.Sin(PhiB)) * (Raiz) + YC

            ' Assigning a Double to a String uses the current culture's decimal sign, so the comma
            ' is swapped for a dot and Val reads the number. The result is stored back into the
            ' String variables, which later blocks read with CDbl and FormatNumber.
            textox = M(0)
            textoy = M11(0)
            textox = Val(Replace(textox, ",", "."))
            textoy = Val(Replace(textoy, ",", "."))

            ' Zfin_feed is one pass depth below Zini_ABS and Zini_feed lies SU above it: Zini_ABS
            ' = 0, passo = 2 and SU = 3 give −2 and 3.
            passo = Invo.Passo_usic.Text
            SU = Invo.Sobre_cortec.Text
            distasegc = Invo.Distsegc.Text
            Zini_ABS = Invo.Zinic.Text

            Zfin_feed = Zini_ABS - passo
            Zini_feed = Zini_ABS + SU

            ' YL clears the outer radius by half the tool diameter plus distasegc, and YR by
            ' distasegc alone: DE1 = 100, Dferrc = 50 and distasegc = 5 give YL = 80 and YR = 55.
            YL = DE1 / 2 + RaioFerr + distasegc
            YR = DE1 / 2 + distasegc

            ' The copies below give the approach and retract coordinates their own names. colX1,
            ' colX3 and YL2 equal YL; linZ1, linZ5 and YR4 equal YR; ZIN and colX7 take the start
            ' point's y. YL4, colX6, colX8 and colX10 are −YL, the mirror used for flank 2.
            ZOUT = Zfin_feed
            YL2 = DE1 / 2 + RaioFerr + distasegc
            ZIN = textoy
            ZOUT2 = Zfin_feed
            colX1 = DE1 / 2 + RaioFerr + distasegc
            colX2 = Zfin_feed
            colX3 = DE1 / 2 + RaioFerr + distasegc
            linZ1 = DE1 / 2 + distasegc
            colX4 = Zfin_feed
            YL4 = -(DE1 / 2) - RaioFerr - distasegc
            YR4 = DE1 / 2 + distasegc
            ZIN2 = Zfin_feed
            colX6 = -(DE1 / 2) - RaioFerr - distasegc
            colX7 = textoy
            linZ4 = Zfin_feed
            colX8 = -(DE1 / 2) - RaioFerr - distasegc
            colX9 = Zfin_feed
            colX10 = -(DE1 / 2) - RaioFerr - distasegc
            linZ5 = DE1 / 2 + distasegc
            colX11 = Zfin_feed

            ' The header sets the three parameters the generated loops rely on. R50 is added to B
            ' at LBL1, R60 to the finishing axis position, and R80 starts at Zini_ABS as the Y of
            ' the finishing passes. The axis word in "G0 B=(0+R50)" is B whichever axis EixoNome
            ' names.
            CabecalhoCNC = ""
            finalCNC = ""
            CabecalhoCNC = CabecalhoCNC & "; DIAMETRO " & Invo.Dferrc.Text & " ESP " & Invo.Lferrc.Text & " RAIO " & Invo.Rcferrc.Text & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "; Rasgo Central e acabamento da roda" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "R50=0 ; index do angulo acabamento central" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "R60=0 ; index do angulo acabamento evolvente" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "R80=" & Zini_ABS & " ; Coordenada em Y dos passes de acabamento" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G90 G17 G56" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "T = ""INVO_ACAB""" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "T_Change" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "S1066 M3 D1" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G00 A0B0" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "LBL1:" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 B=(0+R50)" & System.Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "CYCLE832(0.02, 1, 1)" & System.Environment.NewLine

            ' ponto do rasgo central no diâmetro limite de usinagem
            DiamLim = Invo.Dlimusic.Text
            ' Limit point: the start-point chain is repeated at DiamLim, except that x is divided
            ' by the cosine of angHelice before the point is placed. Because this block reuses
            ' razaoDB, alfaDiam, INV, ANGLEA1, XC and YC, those variables hold limit-point values
            ' afterwards.
            razaoDB = DB1 / DiamLim
            alfaDiam = Math.Acos(razaoDB)
            invAlfa = Math.Tan(alfaDiam) - alfaDiam
            gamar1 = Math.Atan(Math.Tan(Betarad) * (DiamLim / DP1))
            gamar2 = Math.Tan(gamar1) - gamar1
            INV = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - invAlfa
            xacab = DiamLim * (Math.Sin(INV * (Math.Cos(gamar1) ^ 3)) / ((Math.Cos(gamar1)) ^ 2)) / 2
            yacab = DiamLim * Math.Cos(INV) / 2
            ' angHelice = 20 divides by 0.9397, making x about 6.4 % larger; angHelice = 0 leaves
            ' x unchanged.
            xacab = xacab / Math.Cos(angHelice * Math.PI / 180)
            ang1 = INV * 180 / Math.PI
            ang2 = alfaDiam * 180 / Math.PI
            ANGLEA1 = INV
            Raiz2 = Math.Sqrt((xacab ^ 2) + (yacab ^ 2))
            angAcab = Math.Atan(xacab / yacab)
            PhiB2 = Math.PI / 2 - (Math.PI / 2 - alfaDiam) - ALFAS
            XCR = Rcferr * Math.Sin(PhiB2 - INV - ALFAS)
            YCR = Rcferr * Math.Cos(PhiB2 - INV - ALFAS)
            XC = XCR - Rcferr
            YC = YCR - Rcferr
            ' angRasgo is taken before xacab is rebuilt, so it is the angle of the unplaced point
            ' from the y axis, in degrees.
            Dim angRasgo As Double = Math.Atan(xacab / yacab) * 180 / Math.PI
            xacab = (Math.Cos(angAcab)) * (Raiz2) + XC
            yacab = (Math.Sin(angAcab)) * (Raiz2) + YC
            ' Alinhape 2 keeps the slot at Z 0 with the computed angle, and 1 zeroes the angle and
            ' uses the placed y instead. Any other value leaves zRasgo at its initial 0 and
            ' angRasgo unchanged.
            If Alinhape = 2 Then zRasgo = 0
            If Alinhape = 1 Then
                angRasgo = 0
                zRasgo = yacab
            End If
            xRasgo = xacab
            xRasgo = Val(Replace(xRasgo, ",", "."))
            zRasgo = Val(Replace(zRasgo, ",", "."))

            fundotexto = ""
            fundotextoF2 = ""
            fundotexto = fundotexto & "( Rasgo central da roda flanco 1 )" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & System.Environment.NewLine

            ' Central slot, Planoxyz layout: flank 1's slot angle is −180/Z1 (−9 with Z1 = 20);
            ' subtracting DISTUS01, which is 0, leaves it the same in incremental mode. Each flank
            ' approaches at Zini_feed, feeds down to DI1/2 + RaioFerr at zRasgo while turning,
            ' feeds along to Zini_ABS − ComprRoda − SU, then retracts to YR.
            If Invo.Planoxyz.Checked = True Then
                DISTUS01 = 0
                DBEXTR1(DivFU) = -(180 / Z1)
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR1(DivFU) = DBEXTR1(DivFU) - DISTUS01
                End If
                fundotexto = fundotexto & "G0 Y" & FormatNumber(YL, 3) & " X" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Y" & FormatNumber(YL2, 3) & " Z" & FormatNumber(ZIN, 3) & " X" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G1 Y" & FormatNumber(DI1 / 2 + RaioFerr, 3) & " Z" & FormatNumber(zRasgo, 3) & EixoNome & FormatNumber(DBEXTR1(DivFU), 3) & PARENT & " F938" & System.Environment.NewLine
                fundotexto = fundotexto & "G1 X" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                DISTUS02 = DBEXTR1(DivFU)
                ' Flank 2's slot angle is 180 + 180/Z1 absolute (189 with Z1 = 20). In incremental
                ' mode the previous −9 is added, leaving a turn of 180.
                DBEXTR2(DivFU) = 180 + 180 / Z1
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR2(DivFU) = DBEXTR2(DivFU) + DISTUS02
                End If
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(YL4, 3) & " X" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(YR4, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(colX6, 3) & " Z" & FormatNumber(colX7, 3) & " X" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 Y" & FormatNumber(-(DI1 / 2 + RaioFerr), 3) & " Z" & FormatNumber(zRasgo, 3) & EixoNome & FormatNumber(DBEXTR2(DivFU), 3) & PARENT & " F938" & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 X" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
            End If
            ' Planoyzx writes the same slot path with the letters moved: the lateral move goes to
            ' Y with its sign reversed, the radial one to X and the feed to Z. These blocks carry
            ' no F word.
            If Invo.Planoyzx.Checked = True Then
                DISTUS01 = 0
                DBEXTR1(DivFU) = -(180 / Z1)
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR1(DivFU) = DBEXTR1(DivFU) - DISTUS01
                End If
                fundotexto = fundotexto & "G0 Y" & FormatNumber(-YL, 3) & " Z" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 X" & FormatNumber(YR, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Y" & FormatNumber(-YL2, 3) & " X" & FormatNumber(ZIN, 3) & " Z" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G1 Y" & FormatNumber(-(DI1 / 2 + RaioFerr), 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(DivFU), 3) & PARENT & System.Environment.NewLine
                fundotexto = fundotexto & "G1 Z" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 X" & FormatNumber(YR, 3) & System.Environment.NewLine
                DISTUS02 = DBEXTR1(DivFU)
                DBEXTR2(DivFU) = 180 + 180 / Z1
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR2(DivFU) = DBEXTR2(DivFU) + DISTUS02
                End If
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-YL4, 3) & " Z" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 X" & FormatNumber(YR4, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Y" & FormatNumber(-colX6, 3) & " X" & FormatNumber(colX7, 3) & " Z" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 Y" & FormatNumber(-(-(DI1 / 2 + RaioFerr)), 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(DivFU), 3) & PARENT & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 Z" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 X" & FormatNumber(YR, 3) & System.Environment.NewLine
            End If
            ' PlanoF5X uses −angRasgo for flank 1, and flank 2 gets 180 + DISTUS02 absolute.
            ' Subtracting DISTUS02 again in incremental mode leaves exactly 180: angRasgo = 5
            ' gives −5 and 175 absolute, or −5 then 180 incremental.
            If Invo.PlanoF5X.Checked = True Then
                DISTUS01 = 0
                DBEXTR1(DivFU) = -angRasgo
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR1(DivFU) = DBEXTR1(DivFU) + DISTUS01
                End If
                fundotexto = fundotexto & "G0 X" & FormatNumber(YL, 3) & " Y" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 X" & FormatNumber(YL2, 3) & " Z" & FormatNumber(ZIN, 3) & " Y" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G1 X" & FormatNumber(DI1 / 2 + RaioFerr, 3) & " Z" & FormatNumber(zRasgo, 3) & EixoNome & FormatNumber(DBEXTR1(DivFU), 3) & PARENT & " F938" & System.Environment.NewLine
                fundotexto = fundotexto & "G1 Y" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotexto = fundotexto & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                DISTUS02 = DBEXTR1(DivFU)
                DBEXTR2(DivFU) = 180 + DISTUS02
                If Invo.IncrementalOPT.Checked = True Then
                    DBEXTR2(DivFU) = DBEXTR2(DivFU) - DISTUS02
                End If
                fundotextoF2 = fundotextoF2 & "G0 X" & FormatNumber(YL4, 3) & " Y" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(YR4, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 X" & FormatNumber(colX6, 3) & " Z" & FormatNumber(colX7, 3) & " Y" & FormatNumber(Zini_feed, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 X" & FormatNumber(-(DI1 / 2 + RaioFerr), 3) & " Z" & FormatNumber(zRasgo, 3) & EixoNome & FormatNumber(DBEXTR2(DivFU), 3) & PARENT & " F938" & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G1 Y" & FormatNumber(Zini_ABS - ComprRoda - SU, 3) & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
            End If
            ' After both slot flanks, R50 grows by 360/Z1 (18.000 with Z1 = 20). REPEAT reruns the
            ' LBL1–LBL2 block Z1 − 1 more times, so the slot is cut at Z1 positions, and M0 stops
            ' the program before the finishing section at LBL3/MARCA.
            fundotextoF2 = fundotextoF2 & "R50 = (R50 + " & FormatNumber(360 / Z1, 3) & ")" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "LBL2:" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "REPEAT LBL1 LBL2 P" & Z1 - 1 & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "M0" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "LBL3:" & System.Environment.NewLine
            fundotextoF2 = fundotextoF2 & "MARCA:" & System.Environment.NewLine

            'calculo do comando da flanco 1
            If Invo.Planoxyz.Checked = True Then
                ' The first flank angle uses PhiB from the start-point block and INV as last set
                ' by the limit-point block, because both blocks share those variables; reordering
                ' the blocks changes this angle. Flank 2's angle is 180° minus flank 1's, so 20
                ' gives 160.
                DBEXTR1(0) = (PhiB - INV - ALFAS) * 180 / Math.PI
                Flanco1 = Flanco1 & "G0 Y" & FormatNumber(YL, 3) & " X" & FormatNumber(ZOUT, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 " & EixoABS & FormatNumber(0, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Y" & FormatNumber(YL2, 3) & " Z" & FormatNumber(ZIN, 3) & " X" & FormatNumber(ZOUT2, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "; Inicio corte evolvente Flanco 1" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 Y" & FormatNumber(CDbl(textox) + RaioFerr, 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(0), 3) & PARENT & System.Environment.NewLine
                ' DISTUS01 and DISTUS02 keep the absolute angle just written, and the loop
                ' subtracts them in incremental mode.
                DISTUS01 = DBEXTR1(0)
                DBEXTR2(0) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(YL4, 3) & " X" & FormatNumber(ZIN2, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 " & EixoABS & FormatNumber(0, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Z" & FormatNumber(YR4, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(colX6, 3) & " Z" & FormatNumber(colX7, 3) & " X" & FormatNumber(linZ4, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "; Inicio corte evolvente Flanco 2" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 Y" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(0), 3) & PARENT & System.Environment.NewLine
                DISTUS02 = DBEXTR2(0)
            End If
            If Invo.Planoyzx.Checked = True Then
                DBEXTR1(0) = (PhiB - INV - ALFAS) * 180 / Math.PI
                ' Planoyzx negates each lateral Y relative to Planoxyz and puts the radial value
                ' in X; the flank-1 G1 recomputes the same angle as DBEXTR1(0) directly from its
                ' expression.
                Flanco1 = Flanco1 & "G0 Y" & FormatNumber(-YL, 3) & " X" & FormatNumber(ZOUT, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 " & EixoABS & FormatNumber(0, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Y" & FormatNumber(-YL2, 3) & " X" & FormatNumber(ZIN, 3) & " Z" & FormatNumber(ZOUT2, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "; Inicio corte evolvente Flanco 1" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 Y" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber((PhiB - INV - ALFAS) * 180 / Math.PI, 3) & PARENT & System.Environment.NewLine
                DISTUS01 = DBEXTR1(0)
                DBEXTR2(0) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(-YL4, 3) & " X" & FormatNumber(ZIN2, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 " & EixoABS & FormatNumber(0, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Z" & FormatNumber(YR4, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(-colX6, 3) & " X" & FormatNumber(colX7, 3) & " Z" & FormatNumber(ZOUT2, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 Y" & FormatNumber(CDbl(textox) + RaioFerr, 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(0), 3) & PARENT & System.Environment.NewLine
                DISTUS02 = DBEXTR2(0)
            End If
            ' Only this layout uses the header parameters: Y=R80 places each finishing pass at the
            ' current R80, and EixoABS=(0 + R60) turns to the current index before the approach.
            ' Here the angle is reached in a Z feed, and the lateral X follows in a separate
            ' block.
            If Invo.PlanoF5X.Checked = True Then
                DBEXTR1(0) = (PhiB - INV - ALFAS) * 180 / Math.PI
                Flanco1 = Flanco1 & "; Inicio corte evolvente Flanco 1" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 X" & FormatNumber(YL, 3) & " Y=R80" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 " & EixoABS & "=(0 + R60)" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Z" & FormatNumber(YR, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 X" & FormatNumber(YL2, 3) & " Z" & FormatNumber(ZIN, 3) & " Y=R80" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(0), 3) & PARENT & " F938" & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 X" & FormatNumber(CDbl(textox) + RaioFerr, 3) & System.Environment.NewLine
                DISTUS01 = DBEXTR1(0)
                DBEXTR2(0) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                Flanco2 = Flanco2 & "; Inicio corte evolvente Flanco 2" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 X" & FormatNumber(YL4, 3) & " Y=R80" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 " & EixoABS & "=(0 + R60)" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Z" & FormatNumber(YR4, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 X" & FormatNumber(colX6, 3) & " Z" & FormatNumber(colX7, 3) & " Y=R80" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(0), 3) & PARENT & " F938" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 X" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & System.Environment.NewLine
                DISTUS02 = DBEXTR2(0)
            End If

            Dim CMG As String
            Dim folga As Double
            Dim nvoltas As Integer

            ' Each step lowers the diameter by rt1. Once the diameter drops below Dlimusi it is
            ' clamped and limite is set, making this the last iteration: with Dlimusi = 85 and
            ' steps of 2 from 100, nd = 8 uses 85 instead of 84.
            For nd As Integer = 1 To DivFU
                DIAM_USI(nd) = DIAM_USI(0) - (rt1 * nd)
                If DIAM_USI(nd) < Dlimusi Then
                    DIAM_USI(nd) = Dlimusi
                    limite = 1
                End If
                razaoDB = DB1 / DIAM_USI(nd)
                alfaDiam = Math.Acos(razaoDB)
                invAlfa = Math.Tan(alfaDiam) - alfaDiam
                gamar1 = Math.Atan(Math.Tan(Betarad) * (DIAM_USI(nd) / DP1))
                gamar2 = Math.Tan(gamar1) - gamar1
                INV = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - invAlfa
                M(nd) = DIAM_USI(nd) * (Math.Sin(INV * (Math.Cos(gamar1) ^ 3)) / ((Math.Cos(gamar1)) ^ 2)) / 2
                M11(nd) = DIAM_USI(nd) * Math.Cos(INV) / 2

                ' Xrasgocentral and Yrasgocentral keep this step's unplaced point for the limit
                ' branch below, because M and M11 are then replaced by placed coordinates.
                Xrasgocentral = M(nd)
                Yrasgocentral = M11(nd)
                Raiz = Math.Sqrt((M(nd) ^ 2) + (M11(nd) ^ 2))
                COG = Math.Atan(M(nd) / M11(nd))
                ' PhiB simplifies to alfaDiam + (INV − ANGLEA1) − ALFAS. ANGLEA1 is the INV from
                ' before this step (the limit-point value at nd = 1, the previous step's value
                ' afterwards), because it is updated only after PhiB is built.
                PhiB = Math.PI / 2 - (Math.PI / 2 - alfaDiam - (INV - ANGLEA1)) - ALFAS
                XCR = Rcferr * Math.Sin(PhiB - INV - ALFAS)
                YCR = Rcferr * Math.Cos(PhiB - INV - ALFAS)
                XC = XCR - Rcferr
                YC = YCR - Rcferr
                M(nd) = (Math.Cos(PhiB)) * (Raiz) + XC
                M11(nd) = (Math.Sin(PhiB)) * (Raiz) + YC
                ' Assigning a Double to Text formats it in the current culture, so a comma is
                ' replaced with a dot and the text is read back with Val, as for the start
                ' point. The box keeps the last value assigned.
                Folha1.virg.Text = M(nd)
                textox = Val(Replace(Folha1.virg.Text, ",", "."))
                Folha1.virg.Text = M11(nd)
                textoy = Val(Replace(Folha1.virg.Text, ",", "."))
                ang1 = INV * 180 / Math.PI
                ang2 = alfaDiam * 180 / Math.PI
                ANGLEA1 = INV

                Dim angAnt1, angAnt2 As Double

                ' Each layout first stores this step's absolute angle in DISTUS01/DISTUS02. In
                ' incremental mode it then writes only the difference from the previous angle:
                ' 10.000 followed by 12.500 writes IC(2.500). Flank 2 mirrors the lateral
                ' coordinate and uses 180° minus flank 1's angle.
                If Invo.Planoxyz.Checked = True Then
                    DBEXTR1(nd) = (PhiB - INV - ALFAS) * 180 / Math.PI
                    angAnt1 = DISTUS01
                    DISTUS01 = DBEXTR1(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR1(nd) = DBEXTR1(nd) - angAnt1
                    Flanco1 = Flanco1 & "G1 Y" & FormatNumber(CDbl(textox) + RaioFerr, 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(nd), 3) & PARENT & System.Environment.NewLine
                    DBEXTR2(nd) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                    angAnt2 = DISTUS02
                    DISTUS02 = DBEXTR2(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR2(nd) = DBEXTR2(nd) - angAnt2
                    Flanco2 = Flanco2 & "G1 Y" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(nd), 3) & PARENT & System.Environment.NewLine
                End If
                If Invo.Planoyzx.Checked = True Then
                    DBEXTR1(nd) = (PhiB - INV - ALFAS) * 180 / Math.PI
                    angAnt1 = DISTUS01
                    DISTUS01 = DBEXTR1(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR1(nd) = DBEXTR1(nd) - angAnt1
                    Flanco1 = Flanco1 & "G1 Y" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(nd), 3) & PARENT & System.Environment.NewLine
                    DBEXTR2(nd) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                    angAnt2 = DISTUS02
                    DISTUS02 = DBEXTR2(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR2(nd) = DBEXTR2(nd) - angAnt2
                    Flanco2 = Flanco2 & "G1 Y" & FormatNumber(CDbl(textox) + RaioFerr, 3) & " X" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(nd), 3) & PARENT & System.Environment.NewLine
                End If
                If Invo.PlanoF5X.Checked = True Then
                    DBEXTR1(nd) = (PhiB - INV - ALFAS) * 180 / Math.PI
                    angAnt1 = DISTUS01
                    DISTUS01 = DBEXTR1(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR1(nd) = DBEXTR1(nd) - angAnt1
                    Flanco1 = Flanco1 & "G1 X" & FormatNumber(CDbl(textox) + RaioFerr, 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR1(nd), 3) & PARENT & System.Environment.NewLine
                    DBEXTR2(nd) = (Math.PI - (PhiB - INV - ALFAS)) * 180 / Math.PI
                    angAnt2 = DISTUS02
                    DISTUS02 = DBEXTR2(nd)
                    If Invo.IncrementalOPT.Checked = True Then DBEXTR2(nd) = DBEXTR2(nd) - angAnt2
                    Flanco2 = Flanco2 & "G1 X" & FormatNumber(-(CDbl(textox) + RaioFerr), 3) & " Z" & FormatNumber(textoy, 3) & EixoNome & FormatNumber(DBEXTR2(nd), 3) & PARENT & System.Environment.NewLine
                End If

                ' yy1final keeps the radial coordinate of the last point reached; after the loop,
                ' the retract feeds to it plus folga.
                yy1final = textoy

                ' Each step adds a LINE from the previous point to this one, plus its mirror with
                ' x negated, so the outline shows both flanks symmetric about the y axis. Every
                ' coordinate goes through the text box so its comma can be replaced by the dot the
                ' DXF needs.
                If nd >= 1 Then
                    FILEW1.WriteLine("0")
                    FILEW1.WriteLine("LINE")
                    FILEW1.WriteLine("5")
                    FILEW1.WriteLine("76")
                    FILEW1.WriteLine("8")
                    FILEW1.WriteLine("0")
                    FILEW1.WriteLine("10")
                    Folha1.virg.Text = M(nd - 1)
                    textox = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textox)
                    FILEW1.WriteLine("20")
                    Folha1.virg.Text = M11(nd - 1)
                    textoy = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textoy)
                    FILEW1.WriteLine("11")
                    Folha1.virg.Text = M(nd)
                    textox2 = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textox2)
                    FILEW1.WriteLine("21")
                    Folha1.virg.Text = M11(nd)
                    textoy2 = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textoy2)
                    FILEW1.WriteLine("31")
                    FILEW1.WriteLine("0.0")
                    FILEW1.WriteLine("0")
                    FILEW1.WriteLine("LINE")
                    FILEW1.WriteLine("5")
                    FILEW1.WriteLine("76")
                    FILEW1.WriteLine("8")
                    FILEW1.WriteLine("0")
                    FILEW1.WriteLine("10")
                    Folha1.virg.Text = -1 * M(nd - 1)
                    textox = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textox)
                    FILEW1.WriteLine("20")
                    Folha1.virg.Text = M11(nd - 1)
                    textoy = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textoy)
                    FILEW1.WriteLine("11")
                    Folha1.virg.Text = -1 * M(nd)
                    textox2 = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textox2)
                    FILEW1.WriteLine("21")
                    Folha1.virg.Text = M11(nd)
                    textoy2 = Replace(Folha1.virg.Text, ",", ".")
                    FILEW1.WriteLine(textoy2)
                    FILEW1.WriteLine("31")
                    FILEW1.WriteLine("0.0")
                End If

                ' Limit branch: the unplaced point kept above is placed again at 180/Z1 degrees
                ' (in radians) minus its own angle COG, with y negated and no offset. This
                ' overwrites the last slot M(DivFU)/M11(DivFU), and then Exit For leaves the loop.
                If limite = 1 Then
                    Raiz = Math.Sqrt((Xrasgocentral ^ 2) + (Yrasgocentral ^ 2))
                    COG = Math.Atan(Xrasgocentral / Yrasgocentral)
                    PhiB = 180 / Z1 * Math.PI / 180 - COG
                    M(DivFU) = (Math.Cos(PhiB)) * (Raiz)
                    M11(DivFU) = -((Math.Sin(PhiB)) * (Raiz))
                    Folha1.virg.Text = M(DivFU)
                    textox = Replace(Folha1.virg.Text, ",", ".")
                    Folha1.virg.Text = M11(DivFU)
                    textoy = Replace(Folha1.virg.Text, ",", ".")
                    ang1 = INV * 180 / Math.PI
                    ang2 = alfaDiam * 180 / Math.PI
                    ANGLEA1 = INV
                    ' The closing line pair, from this step's point to the overwritten last slot,
                    ' is drawn only when the limit is reached after the first step.
                    If nd > 1 Then
                        FILEW1.WriteLine("0")
                        FILEW1.WriteLine("LINE")
                        FILEW1.WriteLine("5")
                        FILEW1.WriteLine("76")
                        FILEW1.WriteLine("8")
                        FILEW1.WriteLine("0")
                        FILEW1.WriteLine("10")
                        Folha1.virg.Text = M(nd)
                        textox = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textox)
                        FILEW1.WriteLine("20")
                        Folha1.virg.Text = M11(nd)
                        textoy = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textoy)
                        FILEW1.WriteLine("11")
                        Folha1.virg.Text = M(DivFU)
                        textox2 = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textox2)
                        FILEW1.WriteLine("21")
                        Folha1.virg.Text = M11(DivFU)
                        textoy2 = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textoy2)
                        FILEW1.WriteLine("31")
                        FILEW1.WriteLine("0.0")
                        FILEW1.WriteLine("0")
                        FILEW1.WriteLine("LINE")
                        FILEW1.WriteLine("5")
                        FILEW1.WriteLine("76")
                        FILEW1.WriteLine("8")
                        FILEW1.WriteLine("0")
                        FILEW1.WriteLine("10")
                        Folha1.virg.Text = -1 * M(nd)
                        textox = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textox)
                        FILEW1.WriteLine("20")
                        Folha1.virg.Text = M11(nd)
                        textoy = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textoy)
                        FILEW1.WriteLine("11")
                        Folha1.virg.Text = -1 * M(DivFU)
                        textox2 = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textox2)
                        FILEW1.WriteLine("21")
                        Folha1.virg.Text = M11(DivFU)
                        textoy2 = Replace(Folha1.virg.Text, ",", ".")
                        FILEW1.WriteLine(textoy2)
                        FILEW1.WriteLine("31")
                        FILEW1.WriteLine("0.0")
                    End If
                    Exit For
                End If
            Next

            ' folga lifts the retract above the last point: yy1final = 40 and folga = 0.5 give a
            ' feed to Z 40.500 (in Planoxyz) before the tool moves out to colX1 and rapids to
            ' linZ1.
            folga = Invo.FolgaRCc.Text

            If Invo.Planoxyz.Checked = True Then
                Flanco1 = Flanco1 & "G1 Z" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 Y" & FormatNumber(colX1, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Z" & FormatNumber(linZ1, 3) & System.Environment.NewLine

                Flanco2 = Flanco2 & "G1 Z" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 Y" & FormatNumber(colX8, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Z" & FormatNumber(linZ5, 3) & System.Environment.NewLine
                ' Flank 2 ends with a rapid back to YL, the lateral start position of flank 1.
                Flanco2 = Flanco2 & "(retorno para ponto inicial)" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(YL, 3) & System.Environment.NewLine
            End If
            If Invo.Planoyzx.Checked = True Then
                Flanco1 = Flanco1 & "G1 X" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 Y" & FormatNumber(-colX1, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 X" & FormatNumber(linZ1, 3) & System.Environment.NewLine

                Flanco2 = Flanco2 & "G1 X" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 Y" & FormatNumber(-colX8, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 X" & FormatNumber(linZ5, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "(retorno para ponto inicial)" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Y" & FormatNumber(-YL, 3) & System.Environment.NewLine
            End If
            If Invo.PlanoF5X.Checked = True Then
                Flanco1 = Flanco1 & "G1 Z" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G1 X" & FormatNumber(colX1, 3) & System.Environment.NewLine
                Flanco1 = Flanco1 & "G0 Z" & FormatNumber(linZ1, 3) & System.Environment.NewLine

                Flanco2 = Flanco2 & "G1 Z" & FormatNumber(yy1final + folga, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G1 X" & FormatNumber(colX8, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 Z" & FormatNumber(linZ5, 3) & System.Environment.NewLine
                Flanco2 = Flanco2 & "(retorno para ponto inicial)" & System.Environment.NewLine
                Flanco2 = Flanco2 & "G0 X" & FormatNumber(YL, 3) & System.Environment.NewLine
            End If

            'contadores finais invo
            finalCNC = ""
            ' nvoltas is ComprRoda / passo rounded by CInt, which rounds halves to even: 50 / 3
            ' gives 17 and 5 / 2 gives 2. A passo of 0 makes the quotient non-finite, and CInt
            ' then raises OverflowException.
            nvoltas = CInt(ComprRoda / passo)

            ' The counters nest two loops. MARCA–FIMMARCA repeats the finishing flanks Z1 − 1 more
            ' times while R60 grows by 360/Z1. R80 is then lowered by the Passo_usic text exactly
            ' as typed, and LBL3–LBL4 repeats the whole indexed round nvoltas times.
            finalCNC = finalCNC & "R60 = (R60 + " & FormatNumber(360 / Z1, 3) & ")" & System.Environment.NewLine
            finalCNC = finalCNC & "FIMMARCA:" & System.Environment.NewLine
            finalCNC = finalCNC & "REPEAT MARCA FIMMARCA P" & Z1 - 1 & System.Environment.NewLine
            finalCNC = finalCNC & "R80 = R80 - " & Invo.Passo_usic.Text & System.Environment.NewLine
            finalCNC = finalCNC & "LBL4:" & System.Environment.NewLine
            finalCNC = finalCNC & "REPEAT LBL3 LBL4 P" & nvoltas & System.Environment.NewLine
            finalCNC = finalCNC & "Retorno para ponto inicial" & System.Environment.NewLine
            finalCNC = finalCNC & "G0 X" & FormatNumber(YL, 3) & System.Environment.NewLine
            finalCNC = finalCNC & "G_BACK_TUNNEL" & System.Environment.NewLine
            finalCNC = finalCNC & "M30" & System.Environment.NewLine

            ' Without the central slot, the labels LBL3 and MARCA, which otherwise end
            ' fundotextoF2, are added here so the REPEAT lines in finalCNC still find them.
            If Invo.Canal_central.Checked = False Then
                CMG = CabecalhoCNC & "LBL3:" & System.Environment.NewLine & "MARCA:" & System.Environment.NewLine & Flanco1 & Flanco2 & finalCNC
            Else
                CMG = CabecalhoCNC & fundotexto & fundotextoF2 & Flanco1 & Flanco2 & finalCNC
            End If
            LOGform.Text = "Programa de acabamento"
            ' SetText fills the clipboard emptied at the start, and LOGform shows the same text.
            Clipboard.SetText(CMG)
            LOGform.Lista_de_pontos.Text = CMG

            ' Two circles centred on the origin, with radii DE1/2 and DI1/2, frame the profile. A
            ' TEXT entity of height 10 sits 50 below the outer circle. These entities carry
            ' AcDbEntity and AcDbCircle/AcDbText subclass markers, which the LINEs do not.
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("CIRCLE")
            FILEW1.WriteLine("5")
            FILEW1.WriteLine("76")
            FILEW1.WriteLine("330")
            FILEW1.WriteLine("1F")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbEntity")
            FILEW1.WriteLine("8")
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbCircle")
            FILEW1.WriteLine("10")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("20")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("30")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("40")
            Folha1.virg.Text = DE1 / 2
            textoy2 = Replace(Folha1.virg.Text, ",", ".")
            FILEW1.WriteLine(textoy2)
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("CIRCLE")
            FILEW1.WriteLine("5")
            FILEW1.WriteLine("76")
            FILEW1.WriteLine("330")
            FILEW1.WriteLine("1F")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbEntity")
            FILEW1.WriteLine("8")
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbCircle")
            FILEW1.WriteLine("10")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("20")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("30")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("40")
            Folha1.virg.Text = DI1 / 2
            textoy2 = Replace(Folha1.virg.Text, ",", ".")
            FILEW1.WriteLine(textoy2)
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("TEXT")
            FILEW1.WriteLine("5")
            FILEW1.WriteLine("77")
            FILEW1.WriteLine("330")
            FILEW1.WriteLine("1F")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbEntity")
            FILEW1.WriteLine("8")
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbText")
            FILEW1.WriteLine("10")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("20")
            Folha1.virg.Text = -1 * (DE1 / 2) - 50
            textoy2 = Replace(Folha1.virg.Text, ",", ".")
            FILEW1.WriteLine(textoy2)
            FILEW1.WriteLine("30")
            FILEW1.WriteLine("0.0")
            FILEW1.WriteLine("40")
            FILEW1.WriteLine("10.0")
            FILEW1.WriteLine("1")
            FILEW1.WriteLine("Desenho gerado sem folga nos dentes")
            FILEW1.WriteLine("100")
            FILEW1.WriteLine("AcDbText")

            ' ENDSEC and EOF close the section and the file, and Flush writes out the buffer
            ' before the Using block disposes the writer.
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("ENDSEC")
            FILEW1.WriteLine("0")
            FILEW1.WriteLine("EOF")
            FILEW1.Flush()
        End Using
        limite = 0
    End Sub
End Module
