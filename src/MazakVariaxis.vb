''' <summary>
''' Builds a finishing G-code program that cuts both flanks of a wheel point by point along an
''' involute, and writes a matching outline to a DXF file. The diameter steps from DE1 toward DI1.
''' Each diameter is turned into a lateral Y offset, a Z depth and a rotary-axis angle, read from
''' the Invo and Folha1 forms and shared fields. The G-code lines go into separate strings for the
''' header, the central slot and each flank. These strings are joined in a fixed order, because a
''' subroutine label written in one string is closed by the M99 written in the next. The result goes
''' to the clipboard and LOGform, and Desenha_fer_1 is called after shared values such as p1dx,
''' angdf and corsimu are set for each point.
''' </summary>
Module MazakVariaxis
    ''' <summary>
    ''' Este método define a usinagem para maquinas que possuem 3 eixos rotativos tipo Mazak Variaxis 
    ''' </summary>
    Sub MazakVariaxis_1()
        MsgBox("Usando Variaxis J")

        ' The base value checked depends on RadioButton1: DB1 when it is checked, DB2 otherwise. A
        ' Dlimusic entry below it is replaced by that value plus 0.013, formatted to casa
        ' decimals, so with DB1 = 50 an entry of 49 becomes 50.013 and a warning is shown. A
        ' diameter below DB1 would make DB1 divided by the diameter exceed 1 and Math.Acos return
        ' NaN.
        If Invo.RadioButton1.Checked = True Then 'diametro de base em relação ao ângulo de pressão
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

        ' DivFU sets both the number of steps between DE1 and DI1 and the upper index of every
        ' per-point array below, which therefore hold DivFU + 1 entries, index 0 being the start
        ' at DE1.
        DivFU = Invo.Ndivusic.Text 'número de divisões usinado

        ' The three axis blocks run in turn, so if several of EixoA, EixoB and EixoC are checked
        ' the last checked one in the order A, B, C wins; if none is checked EixoNome and EixoABS
        ' keep their earlier values. In incremental mode EixoNome opens an IC( group, e.g. B gives
        ' B=IC(1.500) once Reinicia is appended.
        If Invo.EixoA.Checked = True Then 'define o eixo de rotação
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

        ' Eixo5 follows the same rule with the helical checkboxes: the last checked of A, B and C
        ' sets the letter, and InvEixoAngHel adds the minus sign.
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

        Dim Reinicia As String = ""
        ' Reinicia is a closing parenthesis only in incremental mode, matching the one opened in
        ' EixoNome; every line below that writes EixoNome and an angle writes Reinicia right after
        ' it.
        If Invo.IncrementalOPT.Checked = True Then
            Reinicia = Reinicia & ")"
        Else
            Reinicia = ""
        End If

        ' VB array bounds are upper indices, so each array runs from 0 to DivFU. A and A2 hold the
        ' rotary angles in degrees for flank 1 and flank 2; XX1x and YY2x keep the last absolute
        ' angle of each flank for incremental output.
        Dim Xas(DivFU), Xbs(DivFU), Xasyu(DivFU), Yasyu(DivFU), Ys(DivFU), XRBs(DivFU), XX1x, A(DivFU), YY2x, A2(DivFU) As Double

        Dim CncMorrB As String = ""
        Dim CncMorrB2 As String = ""
        Dim Incr As Integer = 0
        Dim k As Integer
        Dim k2 As Integer = 0
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '''''''''Ângulos # (macros)
        Dim XRB2(DivFU) As Double
        Dim Alf0, Alf, InvA0, InvA, Beta0, Beta, InvB0, InvB, TetaF, TetaF2, AngZ, AngZRS, AngZrr, RPEcor, MorrA, MorrB1 As Double
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim corcorrente, correnteB As Double
        ' correnteB is read in degrees and converted with PI / 180 where used; lateral offsets and
        ' loop angles are divided by its cosine, so 0 leaves them unchanged and 60 doubles them.
        correnteB = Invo.EixoB_helc.Text 'angulo
        Dim compr_roda As Double = Invo.Compr_rodac.Text
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'calculo ferramenta
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim df1, rf1, af1 As Double 'ferramenta
        df1 = Invo.Dferrc.Text
        Rcferr = Invo.Rcferrc.Text
        rf1 = df1 / 2 'ferramenta raio
        af1 = 0
        Dim AngFE As Double
        ' With AngFE at 0, every MorrB1 - TetaF - AngFE below reduces to MorrB1 - TetaF.
        AngFE = 0
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''

        Dlimusi = Invo.Dlimusic.Text
        ' The clipboard is emptied before any work, so if the routine fails before the program is
        ' assembled the clipboard stays empty.
        Clipboard.Clear()
        ' Only IOException is handled; any other error, such as a text box that does not convert
        ' to a number, leaves this routine unhandled.
        Try
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            Using W0 As System.IO.StreamWriter = System.IO.File.CreateText(caminho & nomearq & "_invo.DXF")
                W0.WriteLine("0")
                W0.WriteLine("SECTION")
                W0.WriteLine("2")
                W0.WriteLine("ENTITIES")

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            End Using
            DE1 = Folha1.DE1c.Text
            DE2 = Folha1.DE2c.Text
            DI1 = Folha1.DI1c.Text
            DI2 = Folha1.DI2c.Text

            Xas(0) = DE1
            Xbs(0) = DE2

            Dim KdiamX, KdiamY As Double
            ' KdiamX is the diameter removed per step: DE1 = 100, DI1 = 80 and DivFU = 10 give 2,
            ' so Xas(k) = 100 - 2k. KdiamY is derived the same way from DE2 and DI2.
            KdiamX = (DE1 - DI1) / DivFU
            KdiamY = (DE2 - DI2) / DivFU

            ''''''''''''''''''''''''''''''''''''''''
            CncMorrB2 = CncMorrB2 & "( Dados da roda flanco 1 )" & Environment.NewLine
            CncMorrB = CncMorrB & "( Dados da roda flanco 2 )" & Environment.NewLine 'nova linha
            '
            'primeiro ponto da roda
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            'angulos # (macros)
            Alf0 = DB1 / Xas(0) 'alfa inicial

            ' Alf is the angle whose cosine is DB1 over the diameter, and InvA = tan(Alf) - Alf is
            ' its involute function; DB1 / d = cos 20 degrees gives Alf = 0.349 rad and InvA =
            ' 0.0149.
            Alf = Math.Acos(Alf0)
            InvA0 = Math.Tan(Alf)
            InvA = InvA0 - Alf 'angulo involuto inicial 
            ' Beta scales tan(Betarad) by the diameter over DP1 before the arctangent, so Beta
            ' equals Betarad at the diameter DP1 and grows with larger diameters.
            Beta0 = Math.Tan(Betarad) * (Xas(0) / DP1) 'angulo beta para o primeiro ponto
            Beta = Math.Atan(Beta0)
            InvB0 = Math.Tan(Beta)
            InvB = InvB0 - Beta 'angulo involuto inicial 
            ' TetaF is (PI + 4 * X1 * tan(Alfarad)) / (2 * Z1) plus evoapf, less InvA; as InvA
            ' grows with the diameter, TetaF gets smaller toward DE1 and larger toward DB1.
            TetaF = ((Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2)) + evoapf
            TetaF = TetaF - InvA 'angulo # (macros)
            ' The point is placed at half the diameter and angle TetaF, with the sine side scaled
            ' by cos(Beta) cubed and squared; with Beta = 0 this is simply (d / 2) * sin(TetaF)
            ' and (d / 2) * cos(TetaF).
            Xasyu(0) = Xas(0) * (Math.Sin(TetaF * Math.Cos(Beta) ^ 3) / ((Math.Cos(Beta) ^ 2))) / 2
            Yasyu(0) = Xas(0) * Math.Cos(TetaF) / 2
            AngZRS = TetaF * 180 / Math.PI
            AngZrr = Alf * 180 / Math.PI
            corcorrente = TetaF
            p1dx = Yasyu(0)
            p1dy = Xasyu(0)
            angdf = Alf
            df11 = df1
            af11 = Invo.Lferrc.Text
            corsimu = 4

            ' RPEcor keeps the point's distance from the centre so the point can be re-placed at a
            ' new angle without changing its radius.
            RPEcor = Math.Sqrt((((Xasyu(0)) ^ 2) + ((Yasyu(0)) ^ 2)))
            MorrA = Math.Atan((Xasyu(0)) / (Yasyu(0)))
            ' (PI / 2) - ((PI / 2) - Alf) - AngFE reduces to Alf - AngFE, which is Alf here.
            MorrB1 = (Math.PI / 2) - ((Math.PI / 2) - Alf) - AngFE

            ' XC and YC are Rcferr times the sine and cosine of MorrB1 - TetaF, each less Rcferr;
            ' with Rcferr = 0 both are 0 and the point is only rotated.
            XCR = (Rcferr * Math.Sin(MorrB1 - TetaF - AngFE))
            YCR = (Rcferr * Math.Cos(MorrB1 - TetaF - AngFE))

            XC = XCR - Rcferr
            YC = YCR - Rcferr

            ' The point is re-placed at distance RPEcor along angle MorrB1 and shifted by XC, YC;
            ' Xasyu(0) becomes the Y word and Yasyu(0) the Z word of the first cutting move.
            Xasyu(0) = Math.Cos(MorrB1) * RPEcor + XC
            Yasyu(0) = Math.Sin(MorrB1) * RPEcor + YC

            Dim pp1, pp2 As String
            pp1 = CStr(Xasyu(0))
            pp2 = CStr(Yasyu(0))
            ' Val reads only a period as decimal separator, so the comma that CStr gives in
            ' comma-decimal cultures is replaced first to keep the fraction. pp1 and pp2 are
            ' String, so the number is stored as text again and converted back when used in
            ' arithmetic or FormatNumber.
            pp1 = Val(Replace(pp1, ",", "."))
            pp2 = Val(Replace(pp2, ",", "."))

            Dim Rasgo, SobreCorte, ProfSeg, Zini, Zfim As Double
            Rasgo = Invo.Passo_usic.Text 'nominal do rasgo

            SobreCorte = Invo.Sobre_cortec.Text

            ProfSeg = Invo.Distsegc.Text

            Zini_ABS = Invo.Zinic.Text
            ' Zini sits Rasgo before Zini_ABS and Zfim sits SobreCorte after it: Zini_ABS = 0,
            ' Rasgo = 2 and SobreCorte = 3 give Zini = -2 and Zfim = 3. Zfim is the X start of the
            ' slot moves, while the flank moves start at the macro variable #23.
            Zini = Zini_ABS - Rasgo
            Zfim = Zini_ABS + SobreCorte

            Dim ay1, YRB, XRB, ay2, Yas, Ybs As Double
            Dim ay1b, Ybsb, ay2b, YRBb, XRBb As Double
            Dim ay1c, YRBc, XRBc, ay2c, Yasc, Ybsc As Double
            Dim ay1d, XRBd, ay2d, YRBd, Ybsd As Double
            'coordenadas o flanco 1
            ay1 = ((DE1 / 2) + rf1 + ProfSeg)
            ' ay1 and ay2 put the tool centre rf1 plus ProfSeg outside half of DE1, and YRB is the
            ' clear Z height; the G-code writes the ay values negated, so flank 1 approaches on
            ' negative Y. The c and d values have the opposite sign, so flank 2 approaches on
            ' positive Y.
            YRB = ((DE1 / 2) + ProfSeg)
            XRB = Zini
            ay2 = (DE1 / 2) + rf1 + ProfSeg
            Yas = pp2
            Ybs = Zini
            'coordenadas o flanco 2 "b"
            ay1b = (DE1 / 2) + rf1 + ProfSeg
            Ybsb = Zini
            ay2b = (DE1 / 2) + rf1 + ProfSeg
            YRBb = (DE1 / 2) + ProfSeg
            XRBb = Zini
            '
            ay1c = -(DE1 / 2) - rf1 - ProfSeg
            YRBc = (DE1 / 2) + ProfSeg
            XRBc = Zini
            ay2c = -(DE1 / 2) - rf1 - ProfSeg
            Yasc = pp2
            Ybsc = Zini

            ay1d = -(DE1 / 2) - rf1 - ProfSeg
            XRBd = Zini
            ay2d = -(DE1 / 2) - rf1 - ProfSeg
            YRBd = (DE1 / 2) + ProfSeg
            Ybsd = Zini

            CabecalhoCNC = ""
            finalCNC = ""
            Dim Nzeror As Integer
            ' Nzeror is how many Rasgo steps fit in compr_roda, rounded by CInt to the nearest
            ' integer with halves going to even: 25 / 2 = 12.5 gives 12 and 27 / 2 = 13.5 gives
            ' 14. A Rasgo of zero with a nonzero compr_roda makes the quotient infinite and CInt
            ' throw OverflowException.
            Nzeror = CInt(compr_roda / Rasgo)

            CabecalhoCNC = CabecalhoCNC & "( DIAMETRO " & Invo.Dferrc.Text & " ESP " & Invo.Lferrc.Text & " RAIO " & Invo.Rcferrc.Text & " )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "( Rasgo Central e acabamento da roda )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' G21 G90 G17 select millimetre, absolute and XY-plane programming, M06 changes the
            ' tool, and M3 starts the spindle at RPMacab with feed AVANCOacab from shared fields.
            CabecalhoCNC = CabecalhoCNC & "G21 G90 G17" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G61.1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M43" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "T20 T22 M06" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "S" & RPMacab & " M3" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G94 F" & AVANCOacab & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 B-90." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            ' In the main program, N100 runs Z1 times when Canal_central is checked, then N20 runs
            ' Nzeror times. N20 runs N200 Z1 times per pass and lowers #23 by Rasgo. #5225 starts at
            ' 180/Z1 (9.000 for Z1 = 20) and is set to 0 before M30.
            CabecalhoCNC = CabecalhoCNC & "#5225=" & FormatNumber(180 / Z1, 3) & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54.2 P1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G0 C0." & Environment.NewLine
            If Invo.Canal_central.Checked = True Then CabecalhoCNC = CabecalhoCNC & "M98 H100 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#5225=" & FormatNumber(180 / Z1, 3) & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=0 ( INICIO PASSES NO COMPRIMENTO) " & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "G54" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G54.2 P1" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "G0 C0." & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M98 H20 L" & Nzeror & " (REPETIÇAO NO COMPRIMENTO )" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            CabecalhoCNC = CabecalhoCNC & "#5225=0" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M30" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & " " & Environment.NewLine

            ' #23 is the X word of the N200 approach moves, so with Rasgo = 2 successive passes
            ' start at X0, X-2, X-4 and so on.
            CabecalhoCNC = CabecalhoCNC & "N20" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M98 H200 L" & Z1 & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "#23=[#23-" & Rasgo & "]" & Environment.NewLine
            CabecalhoCNC = CabecalhoCNC & "M99" & Environment.NewLine

            Dim diamPe, RPE, MorrA1, MorrB, X, Y, X2, Y1 As Double
            Dim p01 As Double
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            'ponto final do ruão
            diamPe = Invo.Dlimusic.Text

            'angulos # (macros)
            Alf0 = DB1 / (DB1 + 0.01) 'alfa inicial

            ' The root point takes Alf from the fixed diameter DB1 + 0.01 rather than diamPe, so
            ' Alf stays near 0: DB1 = 50 gives acos(50 / 50.01) of about 0.02 rad and an involute
            ' near 0. Beta below still uses diamPe.
            Alf = Math.Acos(Alf0)
            InvA0 = Math.Tan(Alf)
            InvA = InvA0 - Alf 'angulo involuto inicial 
            Beta0 = Math.Tan(Betarad) * (diamPe / DP1) 'angulo beta para o primeiro ponto
            Beta = Math.Atan(Beta0)
            InvB0 = Math.Tan(Beta)
            InvB = InvB0 - Beta 'angulo involuto inicial 
            'angulos # (macros)
            TetaF2 = ((Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2)) + evoapf
            TetaF2 = TetaF2 - InvA 'angulo # (macros)
            X = diamPe * (Math.Sin(TetaF2 * Math.Cos(Beta) ^ 3) / ((Math.Cos(Beta) ^ 2))) / 2
            Y = diamPe * Math.Cos(TetaF2) / 2
            ' X is divided by cos(correnteB), e.g. by 0.866 when correnteB is 30, widening the
            ' lateral offset.
            X = X / Math.Cos(correnteB * Math.PI / 180)
            AngZ = TetaF2 * 180 / Math.PI
            AngZrr = Alf * 180 / Math.PI
            Dim AngZR2 As Double
            corcorrente = TetaF2
            p1dy = X
            df11 = df1
            af11 = Invo.Lferrc.Text
            corsimu = 6
            p01 = X

            RPE = Math.Sqrt((((X) ^ 2) + ((Y) ^ 2)))
            ' Unlike the flank points, the root point is re-placed along its own polar angle
            ' MorrA1 = atan(X / Y); only the XC, YC shift uses MorrB.
            MorrA1 = Math.Atan(X / Y)
            MorrB = (Math.PI / 2) - ((Math.PI / 2) - Alf) - AngFE

            XCR = (Rcferr * Math.Sin(MorrB - TetaF2 - AngFE))
            YCR = (Rcferr * Math.Cos(MorrB - TetaF2 - AngFE))

            XC = XCR - Rcferr
            YC = YCR - Rcferr


            ' AngZR2 is the polar angle in degrees before the shift; it becomes the negated rotary
            ' angle of the slot moves.
            AngZR2 = Math.Atan(X / Y) * 180 / Math.PI

            X = Math.Cos(MorrA1) * RPE + XC
            Y = Math.Sin(MorrA1) * RPE + YC
            ' Alinhape sets the slot's Z and angle: 2 keeps Z at 0 with angle -AngZR2, 1 uses the
            ' shifted Y as Z with angle 0, and any other value leaves Y1 at its default 0 and
            ' keeps AngZR2.
            If Alinhape = 2 Then Y1 = 0
            If Alinhape = 1 Then
                AngZR2 = 0
                Y1 = Y
            End If

            X2 = X
            ' The same comma-to-period round trip as for pp1 and pp2, here on Double variables.
            X2 = Val(Replace(CStr(X2), ",", "."))
            Y1 = Val(Replace(CStr(Y1), ",", "."))

            '''''''''''''''''''''''''''''''''''''
            fundotexto = ""
            fundotextoF2 = ""
            ' fundotexto opens the N100 label but has no M99, and fundotextoF2 has no label but
            ' ends with M99 below, so N100 is complete only when fundotextoF2 directly follows
            ' fundotexto in the assembled program.
            fundotexto = fundotexto & "N100 ( Rasgo central da roda flanco 1 )" & Environment.NewLine
            fundotextoF2 = fundotextoF2 & "( Rasgo central da roda flanco 2 )" & Environment.NewLine
            ''''''''''''''''''''''''
            'plano XY
            If Invo.Planoxyz.Checked = True Then
            End If

            'Plano YZ
            If Invo.Planoyzx.Checked = True Then
            End If

            'plano f5X
            If Invo.PlanoF5X.Checked = True Then

                XX1x = 0
                ' A(DivFU) is read again for angdf after this block, before the flank loop can
                ' overwrite it at k = DivFU.
                A(DivFU) = -AngZR2

                If Invo.IncrementalOPT.Checked = True Then A(DivFU) = A(DivFU) + XX1x

                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ay1, 3) & " X" & FormatNumber(Zfim, 3) & Environment.NewLine

                'descer primeiro
                fundotexto = fundotexto & "G0 Z" & FormatNumber(YRB, 3) & Environment.NewLine

                fundotexto = fundotexto & "G0 Y" & FormatNumber(-ay2, 3) & " Z" & FormatNumber(Yas, 3) & " X" & FormatNumber(Zfim, 3) & Environment.NewLine

                ' The slot feed moves the tool centre to half of DI1 plus rf1 in Y, then runs in X
                ' to Zini_ABS - compr_roda - SobreCorte, e.g. 0 - 25 - 3 = -28, before lifting to
                ' YRB.
                fundotexto = fundotexto & "G1 Y" & FormatNumber(-((DI1 / 2) + rf1), 3) & " Z" & FormatNumber(Y1, 3) & EixoNome & FormatNumber(A(DivFU), 3) & Reinicia & " F" & AVANCOacab & Environment.NewLine
                fundotexto = fundotexto & "G1 X" & FormatNumber((Zini_ABS - compr_roda - SobreCorte), 3) & Environment.NewLine

                fundotexto = fundotexto & "G0 Z" & FormatNumber(YRB, 3) & Environment.NewLine

                YY2x = A(DivFU)

                ' Flank 2 is cut from the opposite side: A2 is 180 plus the flank 1 angle, so -5
                ' gives 175, and its Y words have the opposite sign.
                A2(DivFU) = 180 + YY2x

                If Invo.IncrementalOPT.Checked = True Then A2(DivFU) = A2(DivFU) - YY2x
                fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(-ay1c, 3) & " X" & FormatNumber(Zfim, 3) & Environment.NewLine
                'descer primeiro
                fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(YRBc, 3) & Environment.NewLine

                fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(-ay2c, 3) & " Z" & FormatNumber(Yasc, 3) & " X" & FormatNumber(Zfim, 3) & Environment.NewLine

                fundotextoF2 = fundotextoF2 + "G1 Y" & FormatNumber(((DI1 / 2) + rf1), 3) & " Z" & FormatNumber(Y1, 3) & EixoNome & FormatNumber(A2(DivFU), 3) & Reinicia & " F" & AVANCOacab & Environment.NewLine

                fundotextoF2 = fundotextoF2 + "G1 X" & FormatNumber((Zini_ABS - compr_roda - SobreCorte), 3) & Environment.NewLine
                fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(YRB, 3) & Environment.NewLine

            End If
            ' These lines are appended even when PlanoF5X is unchecked, so N100 then holds only
            ' its comments before it advances #5225 by 360/Z1 (18 for Z1 = 20) and returns.
            fundotextoF2 = fundotextoF2 + "#5225=#5225+[360/" & Z1 & "]" & Environment.NewLine
            fundotextoF2 = fundotextoF2 + "G54" & Environment.NewLine
            fundotextoF2 = fundotextoF2 + "M99" & Environment.NewLine
            '''''''''''''''

            p1dx = DI1 / 2
            ' p1dx and angdf, in radians, are set from the slot before Desenha_fer_1; p1dy, df11
            ' and af11 keep the values set for the root point, and corsimu is set to 6 again.
            angdf = A(DivFU) * Math.PI / 180
            corsimu = 6
            Desenha_fer_1()

            ' A(0) uses the first-point MorrB1 and TetaF, in degrees; A2(0) is 180 minus it, so 12
            ' gives 168.
            A(0) = (MorrB1 - TetaF - AngFE) * 180 / Math.PI
            ' CncMorrB2 opens N200 and CncMorrB closes it with M99, so N200 cuts flank 1 then
            ' flank 2 and is complete only with CncMorrB2 placed before CncMorrB.
            CncMorrB2 = CncMorrB2 & "N200 ( Inicio corte evolvente Flanco 1 )" & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G0 Y" & FormatNumber(-ay1, 3) & " X[#23]" & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G0 Z" & FormatNumber(YRB, 3) & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G0 Y" & FormatNumber(-ay2, 3) & " Z" & FormatNumber(Yas, 3) & " X[#23]" & Environment.NewLine

            ' The first G1 moves to the first point's Z and angle at feed AVANCOacab; a separate
            ' G1 then brings Y to -(pp1 + rf1), the tool centre rf1 beyond the point.
            CncMorrB2 = CncMorrB2 & "G1 Z" & FormatNumber(pp2, 3) & EixoNome & FormatNumber(A(0), 3) & Reinicia & " F" & AVANCOacab & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G1 Y" & FormatNumber(-(pp1 + rf1), 3) & Environment.NewLine
            ' XX1x and YY2x start each flank's incremental chain with its absolute first angle.
            XX1x = A(0)
            A2(0) = (Math.PI - (MorrB1 - TetaF - AngFE)) * 180 / Math.PI
            CncMorrB = CncMorrB & "( Inicio corte evolvente Flanco 2 )" & Environment.NewLine
            CncMorrB = CncMorrB & "G0 Y" & FormatNumber(-ay1c, 3) & " X[#23]" & Environment.NewLine
            CncMorrB = CncMorrB & "G0 Z" & FormatNumber(YRBc, 3) & Environment.NewLine
            CncMorrB = CncMorrB & "G0 Y" & FormatNumber(-ay2c, 3) & " Z" & FormatNumber(Yasc, 3) & " X[#23]" & Environment.NewLine
            CncMorrB = CncMorrB & "G1 Z" & FormatNumber(pp2, 3) & EixoNome & FormatNumber(A2(0), 3) & Reinicia & " F" & AVANCOacab & Environment.NewLine

            CncMorrB = CncMorrB & "G1 Y" & FormatNumber(pp1 + rf1, 3) & Environment.NewLine
            YY2x = A2(0)
            corsimu = 4
            Desenha_fer_1()
            Dim YY1x, Y5 As Double
            ' Each pass steps the diameter down by KdiamX; a value below Dlimusi is clamped to
            ' Dlimusi, that point is still written and the loop ends. With DE1 = 100, KdiamX = 2
            ' and Dlimusi = 85, k = 1 to 7 give 98 to 86 and k = 8 is clamped to 85 and is the
            ' last.
            For k = 1 To DivFU
                deltav1 = k
                Xas(deltav1) = Xas(0) - (KdiamX * deltav1)

                If Xas(deltav1) < Dlimusi Then
                    Xas(deltav1) = Dlimusi
                    Incr = 1
                End If
                '
                Alf0 = DB1 / Xas(deltav1) 'alfa inicial
                Alf = Math.Acos(Alf0)
                InvA0 = Math.Tan(Alf)
                InvA = InvA0 - Alf 'angulo involuto inicial 

                Beta0 = Math.Tan(Betarad) * (Xas(deltav1) / DP1) 'angulo beta do ponto
                Beta = Math.Atan(Beta0)
                InvB0 = Math.Tan(Beta)
                InvB = InvB0 - Beta 'angulo involuto inicial 
                'angulos # (macros)
                TetaF = ((Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2)) + evoapf
                TetaF = TetaF - InvA 'angulo # (macros)
                Xasyu(deltav1) = Xas(deltav1) * (Math.Sin(TetaF * Math.Cos(Beta) ^ 3) / ((Math.Cos(Beta) ^ 2))) / 2
                Yasyu(deltav1) = Xas(deltav1) * Math.Cos(TetaF) / 2
                ' Loop points divide the lateral coordinate by cos(correnteB) as the root point
                ' did; Xrasgocentral and Yrasgocentral keep it before the shift for the clamp case
                ' below.
                Xasyu(deltav1) = Xasyu(deltav1) / Math.Cos(correnteB * Math.PI / 180)
                Xrasgocentral = Xasyu(deltav1)
                Yrasgocentral = Yasyu(deltav1)
                p1dx = Yasyu(deltav1)
                p1dy = Xasyu(deltav1)
                angdf = Alf
                df11 = df1
                af11 = Invo.Lferrc.Text
                corsimu = 4

                RPEcor = Math.Sqrt((((Xasyu(deltav1)) ^ 2) + ((Yasyu(deltav1)) ^ 2)))
                MorrA = Math.Atan((Xasyu(deltav1)) / (Yasyu(deltav1)))
                MorrB1 = (Math.PI / 2) - ((Math.PI / 2) - Alf) - AngFE

                XCR = (Rcferr * Math.Sin(MorrB1 - TetaF - AngFE))
                YCR = (Rcferr * Math.Cos(MorrB1 - TetaF - AngFE))

                XC = XCR - Rcferr
                YC = YCR - Rcferr

                Xasyu(deltav1) = Math.Cos(MorrB1) * RPEcor + XC
                Yasyu(deltav1) = Math.Sin(MorrB1) * RPEcor + YC

                ' Folha1.virg serves as a scratch text box for the comma-to-period conversion.
                Folha1.virg.Text = CStr(Xasyu(deltav1))
                pp1 = Val(Replace(Folha1.virg.Text, ",", "."))

                Folha1.virg.Text = CStr(Yasyu(deltav1))
                pp2 = Val(Replace(Folha1.virg.Text, ",", "."))
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' - CALCULO DO PONTO A SER USINADO DO SEGUNDO ponto'''''''''''''''''
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                AngZRS = TetaF * 180 / Math.PI
                AngZrr = Alf * 180 / Math.PI
                corcorrente = TetaF
                '
                A(deltav1) = MorrB1 - TetaF - AngFE
                ' The angle is MorrB1 - TetaF divided by cos(correnteB) and turned into degrees.
                ' In incremental mode the previous absolute angle is subtracted after XX1x takes
                ' the new one, so 12 then 13.5 writes 1.5.
                A(deltav1) = A(deltav1) / Math.Cos(correnteB * Math.PI / 180) * 180 / Math.PI
                YY1x = XX1x
                XX1x = A(deltav1)
                If Invo.IncrementalOPT.Checked = True Then A(deltav1) = A(deltav1) - YY1x

                ' Each point is one G1 with Y, Z and angle but no F, so it runs at the feed given
                ' by the first cutting move of the flank.
                CncMorrB2 = CncMorrB2 & "G1 Y" & FormatNumber(-(pp1 + rf1), 3) & " Z" & FormatNumber(pp2, 3) & EixoNome & FormatNumber(A(deltav1), 3) & Reinicia & Environment.NewLine
                '''''''''''''''''''''''''''
                A2(deltav1) = (Math.PI - (MorrB1 - TetaF - AngFE)) / Math.Cos(correnteB * Math.PI / 180) * 180 / Math.PI
                Y5 = YY2x
                YY2x = A2(deltav1)
                If Invo.IncrementalOPT.Checked = True Then A2(deltav1) = A2(deltav1) - Y5

                CncMorrB = CncMorrB & "G1 Y" & FormatNumber(pp1 + rf1, 3) & " Z" & FormatNumber(pp2, 3) & EixoNome & FormatNumber(A2(deltav1), 3) & Reinicia & Environment.NewLine
                ' yy1final keeps the Z of the latest flank point for the clearance moves after the
                ' loop.
                yy1final = pp2
                corsimu = 4
                Desenha_fer_1()
                ' After a clamped point the loop ends; before that, the unshifted point in
                ' Xrasgocentral, Yrasgocentral is re-placed at angle 180/Z1 degrees minus its
                ' polar angle, with Y negated, into index DivFU and pp1, pp2.
                If Incr = 1 Then

                    RPEcor = Math.Sqrt((((Xrasgocentral) ^ 2) + ((Yrasgocentral) ^ 2)))
                    MorrA = Math.Atan((Xrasgocentral) / (Yrasgocentral))
                    MorrB1 = (((180 / Z1) * Math.PI / 180) - MorrA)

                    Xasyu(DivFU) = Math.Cos(MorrB1) * RPEcor
                    Yasyu(DivFU) = -(Math.Sin(MorrB1) * RPEcor)

                    Folha1.virg.Text = CStr(Xasyu(DivFU))
                    pp1 = Val(Replace(Folha1.virg.Text, ",", "."))

                    Folha1.virg.Text = CStr(Yasyu(DivFU))
                    pp2 = Val(Replace(Folha1.virg.Text, ",", "."))

                    'angulos # (macros)
                    AngZRS = TetaF * 180 / Math.PI
                    AngZrr = Alf * 180 / Math.PI
                    corcorrente = TetaF
                    Exit For
                End If

            Next
            'fim 2 Z

            Dim FolgaRCorte As Double
            ' After the last point each flank backs off in Z by FolgaRCorte past yy1final, e.g.
            ' 4.2 + 0.5 = 4.7, moves out in Y to its approach value and rapids to the clear Z.
            FolgaRCorte = Invo.FolgaRCc.Text
            '
            CncMorrB2 = CncMorrB2 & "G1 Z" & FormatNumber(yy1final + FolgaRCorte, 3) & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G1 Y" & FormatNumber(-ay1b, 3) & Environment.NewLine
            CncMorrB2 = CncMorrB2 & "G0 Z" & FormatNumber(YRBb, 3) & Environment.NewLine
            '''''''''''''''''''''''''''''
            CncMorrB = CncMorrB & "G1 Z" & FormatNumber(yy1final + FolgaRCorte, 3) & Environment.NewLine
            CncMorrB = CncMorrB & "G1 Y" & FormatNumber(-ay1d, 3) & Environment.NewLine
            CncMorrB = CncMorrB & "G0 Z" & FormatNumber(YRBd, 3) & Environment.NewLine
            '
            CncMorrB = CncMorrB & "( Retorno para ponto inicial )" & Environment.NewLine
            ' Flank 2 returns Y to the flank 1 approach before N200 advances #5225 by 360/Z1 and
            ' returns, so the next call starts from the same place.
            CncMorrB = CncMorrB & "G0 Y" & FormatNumber(-ay1, 3) & Environment.NewLine
            CncMorrB = CncMorrB & "#5225=#5225+[360/" & Z1 & "]" & Environment.NewLine
            CncMorrB = CncMorrB & "G54" & Environment.NewLine
            CncMorrB = CncMorrB & "M99" & Environment.NewLine
            '
            'finalizando CNC
            finalCNC = ""
            finalCNC = finalCNC & " " & Environment.NewLine
            finalCNC = finalCNC & "( FIM DO PROGRAMA)" & Environment.NewLine
            Dim FinalPrograma As String
            ' N100 and the flank 2 slot are part of the program only when Canal_central is
            ' checked, as is the header's call of H100.
            If Invo.Canal_central.Checked = False Then
                FinalPrograma = CabecalhoCNC & (CncMorrB2) & (CncMorrB) & finalCNC

            Else
                FinalPrograma = CabecalhoCNC & (fundotexto) & fundotextoF2 & CncMorrB2 & (CncMorrB) & finalCNC

            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''
            LOGform.Text = "Programa de acabamento"
            ' The assembled program goes to the clipboard and LOGform before the DXF is finished,
            ' so it is kept even if the later append fails.
            Clipboard.SetText(FinalPrograma)
            LOGform.Lista_de_pontos.Text = FinalPrograma
            Using W2 As System.IO.StreamWriter = System.IO.File.AppendText(caminho & nomearq & "_invo.DXF")
                Dim pnt As String
                ''''''''sem dados opcionais circulo 1
                W2.WriteLine("0")
                W2.WriteLine("CIRCLE")
                W2.WriteLine("5")
                W2.WriteLine("76")
                W2.WriteLine("330")
                W2.WriteLine("1F")
                W2.WriteLine("100")
                W2.WriteLine("AcDbEntity")
                W2.WriteLine("8")
                W2.WriteLine("0")
                W2.WriteLine("100")
                W2.WriteLine("AcDbCircle")
                W2.WriteLine("10")
                W2.WriteLine("0.0")
                W2.WriteLine("20")
                W2.WriteLine("0.0")
                W2.WriteLine("30")
                W2.WriteLine("0.0")
                W2.WriteLine("40")
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''
                Folha1.virg.Text = CStr(DE1 / 2)
                pnt = Replace(Folha1.virg.Text, ",", ".")
                W2.WriteLine(pnt)
                '
                W2.WriteLine("0")
                W2.WriteLine("CIRCLE")
                W2.WriteLine("5")
                W2.WriteLine("76")
                W2.WriteLine("330")
                W2.WriteLine("1F")
                W2.WriteLine("100")
                W2.WriteLine("AcDbEntity")
                W2.WriteLine("8")
                W2.WriteLine("0")
                W2.WriteLine("100")
                W2.WriteLine("AcDbCircle")
                W2.WriteLine("10")
                W2.WriteLine("0.0")
                W2.WriteLine("20")
                W2.WriteLine("0.0")
                W2.WriteLine("30")
                W2.WriteLine("0.0")
                W2.WriteLine("40")

                Folha1.virg.Text = CStr(DI1 / 2)
                pnt = Replace(Folha1.virg.Text, ",", ".")
                W2.WriteLine(pnt)
                'nome desenho
                W2.WriteLine("0")

                W2.WriteLine("TEXT")
                W2.WriteLine("5")
                W2.WriteLine("77")
                W2.WriteLine("330")
                W2.WriteLine("1F")
                W2.WriteLine("100")
                W2.WriteLine("AcDbEntity")
                W2.WriteLine("8")
                W2.WriteLine("0")
                W2.WriteLine("100")
                W2.WriteLine("AcDbText")
                W2.WriteLine("10")
                W2.WriteLine("0.0")
                W2.WriteLine("20")
                Folha1.virg.Text = CStr(-1 * (DE1 / 2) - 50)
                pnt = Replace(Folha1.virg.Text, ",", ".")
                W2.WriteLine(pnt)
                W2.WriteLine("30")
                W2.WriteLine("0.0")
                W2.WriteLine("40")
                W2.WriteLine("10.0")
                W2.WriteLine("1")
                W2.WriteLine("Desenho gerado sem folga nos dentes")
                W2.WriteLine("100")
                W2.WriteLine("AcDbText")
                '
                W2.WriteLine("0")
                ' ENDSEC and EOF close the section opened when the file was created.
                W2.WriteLine("ENDSEC")
                W2.WriteLine("0")
                W2.WriteLine("EOF")
                W2.Flush()
            End Using
            ''''''''''''''''''''''''''''''''''''''''''''''           
            Incr = 0

        Catch ex As System.IO.IOException
            ' Both the first CreateText and the later AppendText can raise this; only when the
            ' error comes from the later write is the G-code already on the clipboard.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF.")
        End Try


    End Sub

End Module
