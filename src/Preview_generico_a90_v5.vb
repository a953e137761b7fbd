' Redraws the gear-tooth preview for one wheel, chosen by RODAG3 (1 or 2), onto the shared bitmap
' PrintImagem and then shows it in Preview.PictureBox2. It computes one involute flank at 201
' diameters from DEG3 down toward DIG3, turns that flank to every tooth position with
' Gira_pontos_1, and mirrors it across the X axis for the other flank, then adds tip arcs,
' reference circles and a root fillet. The first tooth's segments go into the module-level
' XIMatriztotal/YIMatriztotal/XFMatriztotal/YFMatriztotal table, counted by transp28, which the
' animation step turns by Ang_animacao. Much state passes through module variables (transp*,
' x1a0/y1a0/angrot in, x1af/y1af and XaposROT/YaposROT out), so the order of the steps matters.
' Extra line segments can finally be read from text files in caminho or caminhosf.
Imports System.Drawing.Drawing2D
Imports System.IO

Module Preview_generico_a90_v5

    Public Sub Redesenha_preview_generico_a90()


        ' Releases the Graphics left by the previous call before binding a new one to PrintImagem;
        ' nothing clears the bitmap here, so each call draws over what is already on it.
        If myGraphicsr3 IsNot Nothing Then myGraphicsr3.Dispose()
        myGraphicsr3 = Graphics.FromImage(PrintImagem)
        primeiraimg = 1
        ' The track bar value becomes the pen width for the wheel-coloured pens below; each pen
        ' starts with a default and is replaced only for RODAG3 1 (green) or 2 (blue), so any
        ' other RODAG3 value keeps the default pen.
        Espess_linha = Preview.TrackBar1.Value
        'Menu Vizualizaçăo
        Dim PenCirculoP As Pen = New Pen(Color.Green, 1)
        Dim PenRetaXmin As Pen = New Pen(Color.Red, 2)
        ' When CheckBox4 is checked the root fillet and closing lines keep a fixed red 2-pixel pen
        ' so they stand out; otherwise they take the wheel colour and the track bar width.
        ' CheckBox3 (flanks) and CheckBox5 (root circle) below follow the same rule.
        If Preview.CheckBox4.Checked = True Then
            PenRetaXmin = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then PenRetaXmin = New Pen(Color.Green, Espess_linha)
            If RODAG3 = 2 Then PenRetaXmin = New Pen(Color.Blue, Espess_linha)
        End If

        Dim PenRetaXmin1Z As Pen = New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            PenRetaXmin1Z = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then PenRetaXmin1Z = New Pen(Color.Green, Espess_linha)
            If RODAG3 = 2 Then PenRetaXmin1Z = New Pen(Color.Blue, Espess_linha)
        End If


        Dim PenRetaEscalon As Pen = New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            PenRetaEscalon = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then PenRetaEscalon = New Pen(Color.Green, Espess_linha)
            If RODAG3 = 2 Then PenRetaEscalon = New Pen(Color.Blue, Espess_linha)
        End If

        Dim PenRetaEscalon1Z As Pen = New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            PenRetaEscalon1Z = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then PenRetaEscalon1Z = New Pen(Color.Green, Espess_linha)
            If RODAG3 = 2 Then PenRetaEscalon1Z = New Pen(Color.Blue, Espess_linha)
        End If


        Dim PenCirDb As Pen = New Pen(Color.LightBlue, 2)
        If Preview.CheckBox5.Checked = True Then
            PenCirDb = New Pen(Color.LightBlue, 2)
        Else
            If RODAG3 = 1 Then PenCirDb = New Pen(Color.Green, Espess_linha)
            If RODAG3 = 2 Then PenCirDb = New Pen(Color.Blue, Espess_linha)
        End If

        Dim PenCirculoHeelP As Pen = New Pen(Color.LightGreen, 1)
        ' PenCirculoExtP draws the tip arcs, always in the wheel colour and track bar width.
        Dim PenCirculoExtP As Pen = New Pen(Color.Green, Espess_linha)
        If RODAG3 = 1 Then PenCirculoExtP = New Pen(Color.Green, Espess_linha)
        If RODAG3 = 2 Then PenCirculoExtP = New Pen(Color.Blue, Espess_linha)
        Dim PenCirDs As Pen = New Pen(Color.Black, 1)
        If RODAG3 = 1 Then PenCirDs = New Pen(Color.Black, 1)
        If RODAG3 = 2 Then PenCirDs = New Pen(Color.Black, 1)
        ' PenCirDa draws only the segments read from Matrix_sfco.txt at the end.
        Dim PenCirDa As Pen = New Pen(Color.Black, Espess_linha)
        Dim PenCirDp As Pen = New Pen(Color.Orange, 1)
        Dim PenCirDh As Pen = New Pen(Color.Black, 1)
        Dim PenMuestra As Pen = New Pen(Color.LightGreen, 1)
        Dim PenAnimada1 As Pen = New Pen(Color.DarkViolet, 2)
        Dim PenAnimada2 As Pen = New Pen(Color.DarkSalmon, 2)
        Dim vcontador1 As Integer = 200
        Dim vcontador As Integer

        Dim deltaxint As Double
        Dim gamag3 As Double
        Dim alfa1 As Double
        Dim alfaspg3av As Double
        Dim beta1 As Double
        Dim betaav As Double
        Dim z1av As Single
        Dim z2av As Single
        'variáveis auxiliares correçăo evoluente
        Dim pontoVazio3 As Single
        Dim pontoVazio4 As Single
        Dim pontoVazio5 As Single
        Dim pontoVazio6 As Single

        Dim erroV As Integer

        ' The text box values are converted implicitly to numbers, so non-numeric text makes the
        ' conversion throw. escformdes is the drawing scale in pixels per unit: escform 4 and
        ' FatorAjEsc 1.5 give 6, so a diameter of 100 spans 600 pixels.
        DXform = Preview.DXformc.Text
        DYform = Preview.DYformc.Text
        escform = Preview.escformc.Text
        FatorAjEsc = Preview.FatorAjEscc.Text
        escformdes = escform * FatorAjEsc
        Dim ajuRZ As Single

        ' deslangprev is the angular offset in degrees that decides whether a tooth or a gap is
        ' centred on the X axis: half a pitch, 180/ZG3, or 0. For ZG3 = 20 half a pitch is 9
        ' degrees. For wheel 1 it depends on Internayes, and when PrevInvoyn is 1 the PrevInvoVao
        ' choice replaces it.
        If RODAG3 = 1 Then
            ajuRZ = 0
            If Internayes = 1 Then
                deslangprev = 0

            Else
                deslangprev = 180 / ZG3
            End If
            If PrevInvoyn = 1 Then
                If PrevInvoVao = 1 Then
                    deslangprev = 180 / ZG3
                Else
                    deslangprev = 0
                End If
            End If

        End If

        ' For wheel 2 in mounted view (Monta_CkBox8) the whole drawing shifts right by the centre
        ' distance ECRealG3 in pixels (ajuRZ). The parity test on ZG3 picks the offset: ZG3 = 20
        ' gives 10 = Int(10), even; ZG3 = 21 gives 10.5 against 10, odd. Mounted with Internayes =
        ' 2 inverts the unmounted parity choice, and mounted otherwise always uses half a pitch.
        If RODAG3 = 2 Then
            If Preview.Monta_CkBox8.Checked = True Then
                ajuRZ = ECRealG3 * escformdes
                If Internayes = 2 Then
                    If (ZG3 / 2) = Int(ZG3 / 2) Then
                        deslangprev = 180 / ZG3
                    Else
                        deslangprev = 0
                    End If
                Else
                    deslangprev = 180 / ZG3
                End If
            Else
                ajuRZ = 0
                If (ZG3 / 2) = Int(ZG3 / 2) Then
                    deslangprev = 0
                Else
                    deslangprev = 180 / ZG3
                End If
            End If


        End If
        If Preview.Monta_CkBox8.Checked = True Then
            ' With Monta_CkBox8 and CheckBox2 both checked the horizontal centre moves left by
            ' half the centre distance in pixels, so the pair of wheels, wheel 2 shifted by ajuRZ,
            ' sits about x = 300.
            If Preview.CheckBox2.Checked = True Then centroformxpr = 300 - ((ECRealG3 / 2) * escformdes)
        End If

        ' Every point array holds indices 0 to vcontador1 (201 entries): index 0 is the tip point
        ' and 1..200 step toward the root. pontoEvolventeY holds the radial coordinate, drawn as
        ' X, and menY the half-thickness coordinate, drawn as Y.
        Dim pontoEvolventeX(vcontador1) As Single
        Dim pontoEvolventeX1(vcontador1) As Single 'pontos de escala X eixo simetria dente
        Dim pontoEvolventeY1(vcontador1) As Single 'pontos de escala Y eixo simetria dente
        Dim pontoEvolventeY(vcontador1) As Single
        Dim pontoEvolventeX2 As Single
        Dim pontoEvolventeY2 As Single
        Dim tangD1 As Double
        Dim deslanggGS As Double
        Dim angeq As Double
        Dim gamah As Double
        Dim gamapg3 As Double
        Dim gamahs As Double
        Dim gamapg3s As Double
        Dim alfaes As Double

        Dim FPontoX(vcontador1) As Single
        Dim Fpontoy(vcontador1) As Single
        Dim menY(vcontador1) As Single
        Dim pontoEvolEscX(vcontador1) As Single
        Dim pontoEvolEscy(vcontador1) As Single
        Dim DInti As Double
        Dim DDeltai As Double

        ' This first pass at the real tip diameter only fixes the tip arc angle ANG_DiaEXT, so it
        ' must run before Evoinfinta6 enlarges DEG3 below. gamapg3 is the pressure angle at
        ' diameter d from cos a = DBG3/d, and alfaes is its involute, tan a − a.
        FPontoX(0) = DEG3
        gamah = DBG3 / FPontoX(0)
        gamapg3 = Math.Acos(gamah)
        alfaes = Math.Tan(gamapg3) - gamapg3
        gamahs = Math.Atan((Math.Tan(AHRADG3)) * (FPontoX(0) / DPG3))
        gamapg3s = Math.Tan(gamahs) - gamahs
        ' deslanggGS is the half tooth-thickness angle at diameter d in radians: (π + 4·XG3·tan
        ' ALFARADG3)/(2·ZG3) plus EVOAPFG3 minus the involute at d, the usual form with XG3 as
        ' profile shift and EVOAPFG3 where the involute of the reference pressure angle appears.
        ' For ZG3 = 20 and XG3 = 0 the first term is π/40 ≈ 0.0785.
        deslanggGS = (((Math.PI + (4 * XG3 * Math.Tan(ALFARADG3))) / (ZG3 * 2)) + EVOAPFG3) - alfaes
        ' The half thickness scales the angle by cos³ of the helix angle at d (gamahs, from tan
        ' AHRADG3 · d/DPG3), then divides by cos² of that angle and by cos AHRADG3, so with
        ' AHRADG3 = 0 it reduces to d·sin(ψ)/2. pontoEvolventeY is d·cos(ψ)/2, the radial
        ' coordinate.
        menY(0) = (FPontoX(0) * ((Math.Sin(deslanggGS * (Math.Cos(gamahs) ^ 3)) / (Math.Cos(gamahs) ^ 2)) / 2)) / Math.Cos(AHRADG3)
        pontoEvolventeY(0) = (FPontoX(0) * Math.Cos(deslanggGS)) / 2
        ANG_DiaEXTrad = deslanggGS
        ' With CheckBox6 checked the half thickness shrinks by half of FE1G3 or FE2 (it grows for
        ' wheel 1 when Internayes is not 1), and the tip angle moves by asin of that amount over
        ' the tip radius so the tip arc still meets the flank.
        If Preview.CheckBox6.Checked = True Then
            If RODAG3 = 1 Then
                If Internayes = 1 Then
                    menY(0) = menY(0) - (FE1G3 / 2)
                    ANG_DiaEXTrad = deslanggGS - Math.Asin((FE1G3 / 2) / (DEG3 / 2))
                Else
                    menY(0) = menY(0) + (FE1G3 / 2)
                    ANG_DiaEXTrad = deslanggGS + Math.Asin((FE1G3 / 2) / (DEG3 / 2))

                End If
            End If
            If RODAG3 = 2 Then
                menY(0) = menY(0) - (FE2 / 2)
                ANG_DiaEXTrad = deslanggGS - Math.Asin((FE2 / 2) / (DEG3 / 2))
            End If

        End If
        pontoEvolEscX(0) = pontoEvolventeY(0) * escformdes
        pontoEvolEscy(0) = menY(0) * escformdes
        PX_DiaEXT = pontoEvolEscX(0)
        PY_DiaEXT = pontoEvolEscy(0)
        ' Converted to degrees because Graphics.DrawArc takes degrees; each tip arc spans
        ' −ANG_DiaEXT to +ANG_DiaEXT about its tooth centre.
        ANG_DiaEXT = ANG_DiaEXTrad * 180 / Math.PI 'of pontos dia externo
        'colocar ponto de diametro maior nos valores maximos de desenho
        XIMatriztotal(0) = pontoEvolEscX(0)
        YIMatriztotal(0) = pontoEvolEscy(0)
        ' With Evoinfinta6 checked the flank is computed from DEG3 + 2·MG3, so it starts beyond
        ' the tip circle; the real DEG3 comes back after the point loop, before the tip circle
        ' rectangle uses it.
        If Preview.Evoinfinta6.Checked = False Then

            DEG3 = DEG3
        Else
            DEG3 = DEG3 + (2 * MG3)

        End If

        'calculo traçado matriz evolventes
        FPontoX(0) = DEG3
        DInti = DEG3
        ' The flank runs in 200 equal steps from the start diameter to DIG3: DEG3 = 100 and DIG3 =
        ' 80 give DDeltai = 0.1, so point k sits at diameter 100 − 0.1k.
        DDeltai = (DEG3 - DIG3) / vcontador1
        gamah = DBG3 / FPontoX(0)
        gamapg3 = Math.Acos(gamah)
        alfaes = Math.Tan(gamapg3) - gamapg3
        gamahs = Math.Atan((Math.Tan(AHRADG3)) * (FPontoX(0) / DPG3))
        gamapg3s = Math.Tan(gamahs) - gamahs
        ' This second pass repeats the tip computation at the possibly enlarged DEG3 to seed index
        ' 0 of the point arrays and of the segment table.
        deslanggGS = (((Math.PI + (4 * XG3 * Math.Tan(ALFARADG3))) / (ZG3 * 2)) + EVOAPFG3) - alfaes
        menY(0) = (FPontoX(0) * ((Math.Sin(deslanggGS * (Math.Cos(gamahs) ^ 3)) / (Math.Cos(gamahs) ^ 2)) / 2)) / Math.Cos(AHRADG3)
        pontoEvolventeY(0) = (FPontoX(0) * Math.Cos(deslanggGS)) / 2
        If Preview.CheckBox6.Checked = True Then
            If RODAG3 = 1 Then
                If Internayes = 1 Then
                    menY(0) = menY(0) - (FE1G3 / 2)
                Else
                    menY(0) = menY(0) + (FE1G3 / 2)

                End If
            End If

            If RODAG3 = 2 Then
                menY(0) = menY(0) - (FE2 / 2)
            End If
        End If

        pontoEvolEscX(0) = pontoEvolventeY(0) * escformdes
        pontoEvolEscy(0) = menY(0) * escformdes
        'colocar ponto de diametro maior nos valores maximos de desenho
        XIMatriztotal(0) = pontoEvolEscX(0)
        YIMatriztotal(0) = pontoEvolEscy(0)

        'pontos evolvente
        For vcontador = 1 To vcontador1
            ' No involute exists inside the base circle, so a diameter below DBG3 is clamped to
            ' DBG3, which keeps Acos in range; erroV and transp8 flag it and the loop ends after
            ' this point. Otherwise transp7 records the last valid index. With DEG3 = 100, DIG3 =
            ' 80 and DBG3 = 90, step 101 reaches 89.9 and is clamped, leaving points 1..101 to
            ' draw.
            FPontoX(vcontador) = FPontoX(0) - (DDeltai * vcontador)
            If FPontoX(vcontador) < DBG3 Then
                FPontoX(vcontador) = DBG3
                erroV = 1
                transp8 = erroV
            Else
                erroV = 0
                transp7 = vcontador
            End If
            gamah = DBG3 / FPontoX(vcontador)
            gamapg3 = Math.Acos(gamah)
            alfaes = Math.Tan(gamapg3) - gamapg3
            gamahs = Math.Atan((Math.Tan(AHRADG3)) * (FPontoX(vcontador) / DPG3))
            gamapg3s = Math.Tan(gamahs) - gamahs
            deslanggGS = (((Math.PI + (4 * XG3 * Math.Tan(ALFARADG3))) / (ZG3 * 2)) + EVOAPFG3) - alfaes
            menY(vcontador) = (FPontoX(vcontador) * ((Math.Sin(deslanggGS * (Math.Cos(gamahs) ^ 3)) / (Math.Cos(gamahs) ^ 2)) / 2)) / Math.Cos(AHRADG3)
            pontoEvolventeY(vcontador) = (FPontoX(vcontador) * Math.Cos(deslanggGS)) / 2

            If Preview.CheckBox6.Checked = True Then
                If RODAG3 = 1 Then
                    If Internayes = 1 Then
                        menY(vcontador) = menY(vcontador) - (FE1G3 / 2)
                    Else
                        menY(vcontador) = menY(vcontador) + (FE1G3 / 2)

                    End If
                End If
                If RODAG3 = 2 Then
                    menY(vcontador) = menY(vcontador) - (FE2 / 2)
                End If
            End If

            pontoEvolEscX(vcontador) = pontoEvolventeY(vcontador) * escformdes
            pontoEvolEscy(vcontador) = menY(vcontador) * escformdes
            ' XF1escalaPRE keeps the unturned, scaled flank; the per-tooth loop below turns copies
            ' of it, and the fillet code reads it through transp11..transp14.
            XF1escalaPRE(vcontador) = pontoEvolEscX(vcontador)
            YF1escalaPRE(vcontador) = pontoEvolEscy(vcontador)

            ' When the root lies inside the base circle, slot 200 gets the point on the root
            ' circle (radius DIG3/2) on the ray through the previous valid flank point, so a
            ' radial line can close the flank down to the root. transp11/12 keep that previous
            ' point and transp13/14 the root point, and transp7 becomes the clamped index, which
            ' limits the drawing loop.
            If erroV = 1 Then
                If transp8 = 3 Then

                Else

                    Dim angu As Single
                    ' Atan of lateral over radial gives the polar angle of the previous point; the
                    ' radial value d·cos(ψ)/2 stays positive while the thickness angle is below 90
                    ' degrees.
                    angu = Math.Atan(menY(vcontador - 1) / pontoEvolventeY(vcontador - 1))
                    pontoEvolEscy(vcontador1) = (DIG3 / 2) * Math.Sin(angu) * escformdes
                    pontoEvolEscX(vcontador1) = (DIG3 / 2) * Math.Cos(angu) * escformdes
                    XF1escalaPRE(vcontador1) = pontoEvolEscX(vcontador1)
                    YF1escalaPRE(vcontador1) = pontoEvolEscy(vcontador1)

                    transp7 = vcontador
                    transp11 = XF1escalaPRE(vcontador - 1)
                    transp12 = YF1escalaPRE(vcontador - 1)
                    transp13 = XF1escalaPRE(200)
                    transp14 = YF1escalaPRE(200)
                End If

                Exit For
            End If
        Next
        Dim myRectangleDEXT As Rectangle = New Rectangle()
        ' Restores the real tip diameter, taking back the 2·MG3 added before the point loop.
        If Preview.Evoinfinta6.Checked = False Then

            DEG3 = DEG3
        Else
            DEG3 = DEG3 - (2 * MG3)

        End If
        ' The tip circle's bounding square is centred on centroformxpr + DXform + ajuRZ,
        ' centroformypr + DYform, with side DEG3·escformdes; Rectangle fields are integers, so the
        ' values are converted to whole pixels.
        myRectangleDEXT.X = (-(DEG3 / 2) * escformdes) + centroformxpr + DXform + ajuRZ
        myRectangleDEXT.Y = (-(DEG3 / 2) * escformdes) + centroformypr + DYform
        myRectangleDEXT.Width = DEG3 * escformdes
        myRectangleDEXT.Height = DEG3 * escformdes
        Dim delslang As Single
        Dim delslangdiv As Single
        Dim vi1 As Integer
        Dim vi2 As Integer
        Dim myrec As Rectangle = New Rectangle()
        'preview vista frontal
        If RODAG3 = 1 Then
            ' For wheel 1 deslangprev is set again from Internayes alone, and this value is the
            ' one the tip arcs, teeth and fillets below use.
            If Internayes = 1 Then
                deslangprev = 0
            Else
                deslangprev = 180 / ZG3
            End If
            delslang = deslangprev
            delslangdiv = ZG3
            ' One tip arc per tooth: the first at angle delslang, then ZG3 − 1 more spaced 360/ZG3
            ' apart. For ZG3 = 20, ANG_DiaEXT = 3 and delslang = 9, the arcs start at 6, 24, 42
            ' and so on, each sweeping 6 degrees. The first start angle, the sweep and the
            ' rectangle are kept for the animation step.
            myGraphicsr3.DrawArc(PenCirculoExtP, myRectangleDEXT, (-1 * ANG_DiaEXT) + delslang, 2 * ANG_DiaEXT)
            anginiEXT1 = (-1 * ANG_DiaEXT) + delslang
            angfiniEXT1 = 2 * ANG_DiaEXT
            For vi1 = 1 To delslangdiv - 1 Step 1
                myGraphicsr3.DrawArc(PenCirculoExtP, myRectangleDEXT, (((-1 * ANG_DiaEXT) + (360 / delslangdiv) * vi1) + delslang), 2 * ANG_DiaEXT)

            Next

            myRectangle_ANI1 = myRectangleDEXT
        End If

        If RODAG3 = 2 Then
            delslang = deslangprev
            delslangdiv = ZG3
            ' Wheel 2 adds 180 degrees so its teeth face wheel 1 across the centre line. Its
            ' rectangle and angles go to myRectangle_ANI2 and anginiEXT2; the animation step
            ' redraws them together with the wheel 1 values left by an earlier call with RODAG3 =
            ' 1.
            myGraphicsr3.DrawArc(PenCirculoExtP, myRectangleDEXT, ((-1 * ANG_DiaEXT)) + 180 + delslang, 2 * ANG_DiaEXT)
            anginiEXT2 = ((-1 * ANG_DiaEXT)) + 180 + delslang
            angfiniEXT2 = 2 * ANG_DiaEXT
            For vi2 = 1 To delslangdiv - 1 Step 1
                myGraphicsr3.DrawArc(PenCirculoExtP, myRectangleDEXT, (((-1 * ANG_DiaEXT)) + (360 / delslangdiv) * vi2) + 180 + delslang, (2 * ANG_DiaEXT))
            Next

            myRectangle_ANI2 = myRectangleDEXT
        End If

        myrec.X = (-(DIG3 / 2) * escformdes) + centroformxpr + DXform + ajuRZ
        myrec.Y = (-(DIG3 / 2) * escformdes) + centroformypr + DYform
        myrec.Width = DIG3 * escformdes
        myrec.Height = DIG3 * escformdes
        ' Full root circle of diameter DIG3.
        myGraphicsr3.DrawArc(PenCirDb, myrec, 0, 360) 'Di

        Dim myrecQQ As Rectangle = New Rectangle()
        Dim DiaQQesp As Double
        If RODAG3 = 1 Then
            ' DiaQQc1 or DiaQQc2 is a diameter the user types, drawn as an extra reference circle
            ' for the matching wheel; its text is converted implicitly, so non-numeric input
            ' throws.
            If Preview.DiaQQck1.Checked = True Then
                myrecQQ = New Rectangle()

                DiaQQesp = Preview.DiaQQc1.Text

                myrecQQ.X = (-(DiaQQesp / 2) * escformdes) + centroformxpr + DXform + ajuRZ
                myrecQQ.Y = (-(DiaQQesp / 2) * escformdes) + centroformypr + DYform
                myrecQQ.Width = DiaQQesp * escformdes
                myrecQQ.Height = DiaQQesp * escformdes
                myGraphicsr3.DrawArc(PenCirDs, myrecQQ, 0, 360) 'Diametro Di qq
            End If
        End If
        If RODAG3 = 2 Then
            If Preview.DiaQQck2.Checked = True Then
                myrecQQ = New Rectangle()

                DiaQQesp = Preview.DiaQQc2.Text
                myrecQQ.X = (-(DiaQQesp / 2) * escformdes) + centroformxpr + DXform + ajuRZ
                myrecQQ.Y = (-(DiaQQesp / 2) * escformdes) + centroformypr + DYform
                myrecQQ.Width = DiaQQesp * escformdes
                myrecQQ.Height = DiaQQesp * escformdes
                myGraphicsr3.DrawArc(PenCirDs, myrecQQ, 0, 360) 'Diametro Di qq
            End If
        End If

        Dim myrec1 As Rectangle
        ' The base circle DBG3, the DPdesloG3 circle and the DPG3 circle are drawn dash-dot (dash
        ' 20, gap 7, dot 3, gap 7, in multiples of pen width); all three reuse myrec for their
        ' bounds.
        If Preview.CheckBox9.Checked = True Then
            myrec1 = New Rectangle()
            myrec.X = (-(DBG3 / 2) * escformdes) + centroformxpr + DXform + ajuRZ
            myrec.Y = (-(DBG3 / 2) * escformdes) + centroformypr + DYform
            myrec.Width = DBG3 * escformdes
            myrec.Height = DBG3 * escformdes
            PenMuestra.DashStyle = DashStyle.Dash
            PenMuestra.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr3.DrawArc(PenMuestra, myrec, 0, 360) 'Db
        End If

        If Preview.DPcorrigc.Checked = True Then
            Dim myrec1s As Rectangle
            myrec1s = New Rectangle()
            myrec.X = (-(DPdesloG3 / 2) * escformdes) + centroformxpr + DXform + ajuRZ
            myrec.Y = (-(DPdesloG3 / 2) * escformdes) + centroformypr + DYform
            myrec.Width = DPdesloG3 * escformdes
            myrec.Height = DPdesloG3 * escformdes
            PenCirDh.DashStyle = DashStyle.Dash
            PenCirDh.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr3.DrawArc(PenCirDh, myrec, 0, 360) 'Ds Roda Geradora
        End If

        If Preview.DPcalcc.Checked = True Then
            Dim myrec1sdp As Rectangle
            myrec1sdp = New Rectangle()
            myrec.X = (-(DPG3 / 2) * escformdes) + centroformxpr + DXform + ajuRZ
            myrec.Y = (-(DPG3 / 2) * escformdes) + centroformypr + DYform
            myrec.Width = DPG3 * escformdes
            myrec.Height = DPG3 * escformdes
            PenCirDp.DashStyle = DashStyle.Dash
            PenCirDp.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr3.DrawArc(PenCirDp, myrec, 0, 360) 'directriz do Cremagheira
        End If

        Dim cont1 As Integer
        Dim contraditr As Integer

        ' For each tooth position cont1 = 1..ZG3, flank points 1..transp7 are turned by angrot,
        ' which is −360/ZG3 per tooth plus deslangprev, plus 180 for wheel 2. For ZG3 = 20, cont1
        ' = 3, wheel 1 and deslangprev = 9, angrot is −108 + 9 = −99 degrees.
        For cont1 = 1 To ZG3

            transp6 = cont1


            For contraditr = 1 To transp7


                transp9 = contraditr
                x1a0 = XF1escalaPRE(contraditr)
                y1a0 = YF1escalaPRE(contraditr)

                If RODAG3 = 1 Then angrot = (((-360) / ZG3) * cont1) + deslangprev + 0
                If RODAG3 = 2 Then angrot = (((-360) / ZG3) * cont1) + deslangprev + 180
                ' Gira_pontos_1 takes the point from x1a0/y1a0 and the angle from angrot and
                ' leaves its result in x1af/y1af, so all three inputs must be set just before each
                ' call. pontoEvolventeY and menY are overwritten here with the turned points.
                Gira_pontos_1()
                pontoEvolventeY(contraditr) = x1af
                menY(contraditr) = y1af

                pontoEvolEscX(contraditr) = pontoEvolventeY(contraditr)
                pontoEvolEscy(contraditr) = menY(contraditr)

                ' This call with angle 0 fills XaposROT/YaposROT. For the first tooth only, those
                ' values become segment ends in the shared table, entry k running from point k−1
                ' to point k, and transp28 counts the entries filled.
                Gira_pontos_1_ANI(XF1escalaPRE(contraditr), YF1escalaPRE(contraditr), 0)
                XF1escalaANI(contraditr) = XaposROT
                YF1escalaANI(contraditr) = YaposROT
                If cont1 = 1 Then
                    If contraditr = 1 Then
                        XIMatriztotal(contraditr) = XF1escalaANI(contraditr - 1)
                        YIMatriztotal(contraditr) = YF1escalaANI(contraditr - 1)
                        XFMatriztotal(contraditr) = XF1escalaANI(contraditr)
                        YFMatriztotal(contraditr) = YF1escalaANI(contraditr)
                        transp28 = contraditr
                    End If
                End If
                ' A segment needs two points, so drawing starts at the second point. Each segment
                ' is drawn twice, once as computed and once with Y negated about the centre line,
                ' giving both flanks of the tooth.
                If contraditr >= 2 Then

                    myGraphicsr3.DrawLine(PenRetaEscalon1Z, pontoEvolEscX(contraditr - 1) + centroformxpr + DXform + ajuRZ, pontoEvolEscy(contraditr - 1) + centroformypr + DYform, pontoEvolEscX(contraditr) + centroformxpr + DXform + ajuRZ, pontoEvolEscy(contraditr) + centroformypr + DYform)
                    If cont1 = 1 Then
                        XIMatriztotal(contraditr) = XF1escalaANI(contraditr - 1)
                        YIMatriztotal(contraditr) = YF1escalaANI(contraditr - 1)
                        XFMatriztotal(contraditr) = XF1escalaANI(contraditr)
                        YFMatriztotal(contraditr) = YF1escalaANI(contraditr)
                        transp28 = contraditr
                    End If
                    myGraphicsr3.DrawLine(PenRetaEscalon1Z, pontoEvolEscX(contraditr - 1) + centroformxpr + DXform + ajuRZ, (-1 * pontoEvolEscy(contraditr - 1)) + centroformypr + DYform, pontoEvolEscX(contraditr) + centroformxpr + DXform + ajuRZ, (-1 * pontoEvolEscy(contraditr)) + centroformypr + DYform)

                End If

            Next


            'pontos ponto medio cada linha dente
            If DIG3 < DBG3 Then
                ' When the root is inside the base circle (DIG3 < DBG3) and the fillet option is
                ' off, the flank is closed by a straight line from the last valid flank point
                ' (transp11/12) to its root-circle point (transp13/14). The line is turned to the
                ' same tooth angle and drawn on both sides; for the first tooth it is added as one
                ' more table segment.
                If Preview.CheckBox7.Checked = False Then

                    x1a0 = transp11
                    y1a0 = transp12
                    If RODAG3 = 1 Then angrot = (((-360) / ZG3) * transp6) + deslangprev + 0
                    If RODAG3 = 2 Then angrot = (((-360) / ZG3) * transp6) + deslangprev + 180
                    Gira_pontos_1()
                    transp15 = x1af
                    transp16 = y1af

                    Gira_pontos_1_ANI(transp11, transp12, 0)
                    If cont1 = 1 Then
                        XIMatriztotal(transp28 + 1) = XaposROT
                        YIMatriztotal(transp28 + 1) = YaposROT
                    End If
                    x1a0 = transp13
                    y1a0 = transp14
                    If RODAG3 = 1 Then angrot = (((-360) / ZG3) * transp6) + deslangprev + 0
                    If RODAG3 = 2 Then angrot = (((-360) / ZG3) * transp6) + deslangprev + 180
                    Gira_pontos_1()
                    transp17 = x1af
                    transp18 = y1af
                    Gira_pontos_1_ANI(transp13, transp14, 0)
                    If cont1 = 1 Then
                        XFMatriztotal(transp28 + 1) = XaposROT
                        YFMatriztotal(transp28 + 1) = YaposROT
                        transp28 = transp28 + 1
                    End If
                    myGraphicsr3.DrawLine(PenRetaXmin1Z, (transp15) + centroformxpr + DXform + ajuRZ, (transp16) + centroformypr + DYform, (transp17) + centroformxpr + DXform + ajuRZ, (transp18) + centroformypr + DYform)
                    myGraphicsr3.DrawLine(PenRetaXmin1Z, (transp15) + centroformxpr + DXform + ajuRZ, (-(transp16)) + centroformypr + DYform, (transp17) + centroformxpr + DXform + ajuRZ, (-(transp18)) + centroformypr + DYform)
                End If
            End If

        Next

        ' For wheel 1 with Internayes = 2, every fillet construction below is skipped.
        If (Internayes = 2 And RODAG3 = 1) Then
            GoTo saltoescalonexterno
        End If
        'resolução pontos escalon
        'canto raio
        If Preview.CheckBox7.Checked = True Then
            ' With CheckBox7 checked there are three fillet cases. When the root is inside the
            ' base circle and the base-to-root gap exceeds RPG3, a 30-point curve is built. When
            ' the gap is not larger, arcs of radius RPG3 are drawn. When the root is not inside
            ' the base circle (erroV = 0), the same kind of arcs are drawn. Only the 30-point
            ' curve is added to the segment table.
            If erroV = 1 Then
                'REFERENCIA_CANTORADSANG_V1

                If ((DBG3 - DIG3) / 2 > RPG3) Then
                    Dim zn1a3 As Double
                    Dim dp1a3 As Double
                    Dim di1a3 As Double
                    Dim db1a1 As Double
                    Dim alfa1a1 As Double
                    Dim SSoG3aux As Double
                    Dim RPG3aux As Double
                    Dim raiov As Double
                    Dim alturav As Double
                    Dim pv3 As Double
                    Dim invv As Double
                    Dim Lef As Double
                    Dim idv As Double
                    Dim ldv As Double
                    Dim ldv1 As Double
                    Dim passov As Double
                    Dim pront3v As Double
                    Dim ALFAspv As Double
                    Dim punto02py(30) As Double
                    Dim punto05py(30) As Double
                    Dim punto01py(30) As Double
                    Dim punto03py(30) As Double
                    Dim pontoEvolucao(30) As Double
                    Dim exponencial As Double
                    Dim flageensaio As String
                    flageensaio = ""
                    Dim deltav As Double

                    'fazer correçăo entre Sso e Rp
                    'demonstraçăo escalon maior diametro de base dentadura exterior
                    '1 traçado evolvente
                    'variáveis entrada
                    zn1a3 = ZG3
                    dp1a3 = DPG3
                    di1a3 = DIG3
                    db1a1 = DBG3
                    alfa1a1 = ALFARADG3 * 180 / Math.PI 'grau
                    ' With CheckBox6 checked, SSoG3aux is reduced by the full FE1G3 or FE2 amount,
                    ' not by half as the flank thickness was.
                    SSoG3aux = SSoG3
                    RPG3aux = RPG3
                    If Preview.CheckBox6.Checked = True Then
                        If RODAG3 = 1 Then SSoG3aux = SSoG3 - FE1G3
                        If RODAG3 = 2 Then SSoG3aux = SSoG3 - FE2
                    End If


                    'efectua ponto medio do dente (estimar diametro maior)
                    pontoEvolucao(1) = db1a1 / 2
                    ' The 30 radii run from the base radius down to the root radius plus RPG3 in
                    ' equal steps. DBG3 = 90, DIG3 = 80 and RPG3 = 2 give 45 down to 42 with
                    ' deltav = 0.1, so the radii used are 44.9 down to 42.0, and the clamp in the
                    ' loop keeps rounding from going below 42.
                    pontoEvolucao(30) = di1a3 / 2 + RPG3aux
                    deltav = (pontoEvolucao(1) - pontoEvolucao(30)) / 30
                    raiov = pontoEvolucao(1) - deltav
                    exponencial = Math.Log(pontoEvolucao(1) - (pontoEvolucao(30)) + 1) / 29
                    For vv = 1 To 30
                        If raiov < pontoEvolucao(30) Then raiov = pontoEvolucao(30)
                        alturav = dp1a3 / 2 - di1a3 / 2 - RPG3aux
                        ' alturav equals DPG3/2 − (DIG3/2 + RPG3), so DPG3/2 − alturav is the
                        ' fillet centre radius, and acos of it over raiov stays in range while
                        ' raiov is not below it. From this radius the steps find the distance ldv
                        ' from the centre and the polar angle ALFAspv of the fillet point; passov
                        ' is the pitch DPG3·π/ZG3 minus SSoG3aux.
                        pv3 = Math.Acos((dp1a3 / 2 - alturav) / raiov)
                        invv = ((alturav * Math.Tan(pv3)) / (dp1a3 / 2)) - (Math.Tan(pv3)) + pv3
                        Lef = Math.Sqrt(raiov ^ 2 - (dp1a3 / 2 - alturav) ^ 2)
                        idv = Math.Atan((dp1a3 / 2 - alturav - raiov ^ 2 / (dp1a3 / 2)) / Lef)
                        ldv = Math.Sqrt((raiov ^ 2) + RPG3aux * (RPG3aux - 2 * raiov * Math.Sin(idv)))
                        ldv1 = Math.Atan(Math.Cos(idv) / (raiov / RPG3aux - Math.Sin(idv))) + invv
                        passov = (dp1a3 * Math.PI / zn1a3) - SSoG3aux
                        pront3v = passov / 2 - (dp1a3 / 2 - di1a3 / 2) * Math.Tan(alfa1a1 * Math.PI / 180) - (Math.Tan(Math.PI / 4 - Math.PI / 2 * Math.Tan(alfa1a1 * Math.PI / 180) / Math.PI) * RPG3aux)
                        ALFAspv = (180 / Math.PI) * (Math.PI / zn1a3 - pront3v / (dp1a3 / 2) - ldv1) * Math.PI / 180
                        ' punto02py is the radial coordinate and punto05py the lateral one; the
                        ' lateral value is divided by cos AHRADG3 as on the flank, and both are
                        ' already in pixels.
                        punto05py(vv) = ldv * Math.Sin(ALFAspv) / Math.Cos(AHRADG3) * escformdes
                        punto02py(vv) = ldv * Math.Cos(ALFAspv) * escformdes
                        flageensaio = flageensaio & punto02py(vv) & "," & punto05py(vv) & Environment.NewLine
                        ' transp15..18 hold the previous and current fillet points with Y negated,
                        ' starting from the last flank point transp11/12. X1troc/Y1troc, from
                        ' index 2 on, store the fillet with positive Y.
                        If vv = 1 Then
                            transp15 = transp11
                            transp16 = -1 * transp12

                        Else

                            transp15 = punto02py(vv - 1)
                            transp16 = -1 * punto05py(vv - 1)


                        End If
                        transp17 = punto02py(vv)
                        transp18 = -1 * punto05py(vv)

                        X1troc(vv + 1) = transp17
                        Y1troc(vv + 1) = -1 * transp18

                        raiov = raiov - deltav

                    Next

                    ' Index 1 is the last valid flank point, so points 1..31 form a curve joined
                    ' to the flank. Slots 51..81 receive the points turned for one tooth and slots
                    ' 101..131 the mirrored ones.
                    X1troc(1) = transp11
                    Y1troc(1) = transp12

                    Dim aux10x1 As String
                    aux10x1 = " "
                    Dim y1 As Integer
                    Dim erv As Integer
                    ' The loop covers ZG3 + 1 positions, and the last one repeats the first: with
                    ' ZG3 = 20 and deslangprev = 9, y1 = 21 gives −378 + 9, which is 360 degrees
                    ' from y1 = 1, −18 + 9.
                    For y1 = 1 To ZG3 + 1 Step 1
                        For erv = 1 To 31

                            x1a0 = X1troc(erv)
                            y1a0 = 1 * Y1troc(erv)

                            'RODAG3 = 1 geradora
                            If RODAG3 = 1 Then angrot = (((-360) / ZG3) * y1) + deslangprev + 0
                            If RODAG3 = 2 Then angrot = (((-360) / ZG3) * y1) + deslangprev + 180
                            Gira_pontos_1()
                            X1troc(50 + erv) = x1af
                            Y1troc(50 + erv) = y1af

                            Gira_pontos_1_ANI(X1troc(erv), 1 * Y1troc(erv), 0)
                            If y1 = 1 Then
                                ' For the first position only, the fillet points are appended
                                ' after the flank segments as segment end points. The loop at 657
                                ' then turns each pair of consecutive points into a segment.
                                XFMatriztotal(transp28 + erv) = XaposROT
                                YFMatriztotal(transp28 + erv) = YaposROT

                            End If


                            x1a0 = 1 * X1troc(erv)
                            y1a0 = -1 * Y1troc(erv)
                            'RODAG3 = 1 geradora
                            If RODAG3 = 1 Then angrot = (((-360) / ZG3) * y1) + deslangprev + 0
                            If RODAG3 = 2 Then angrot = (((-360) / ZG3) * y1) + deslangprev + 180
                            Gira_pontos_1()
                            X1troc(100 + erv) = x1af
                            Y1troc(100 + erv) = y1af

                            aux10x1 = aux10x1 & "ponto: " & erv & " x50 = " & X1troc(50 + erv) & " , y50 = " & Y1troc(50 + erv) & " x100 = " & X1troc(100 + erv) & " , y100 = " & Y1troc(100 + erv) & Environment.NewLine

                        Next
                        Dim erv2 As Integer

                        aux10x1 = " "
                        ' The 31 end points stored at transp28+1..transp28+31 become 30 segments.
                        ' Entry k starts at its own stored point and ends at entry k+1's point,
                        ' which has not been overwritten yet because k only increases.
                        For erv2 = 1 To 30
                            If y1 = 1 Then
                                XIMatriztotal(transp28 + erv2) = XFMatriztotal(transp28 + erv2)
                                YIMatriztotal(transp28 + erv2) = YFMatriztotal(transp28 + erv2)
                                XFMatriztotal(transp28 + erv2) = XFMatriztotal(transp28 + erv2 + 1)
                                YFMatriztotal(transp28 + erv2) = YFMatriztotal(transp28 + erv2 + 1)
                            End If
                            ' Each tooth's fillet is drawn as 30 segments through the turned
                            ' points (slots 51 on) and 30 through the mirrored ones (slots 101
                            ' on), with Y negated for the screen.
                            myGraphicsr3.DrawLine(PenRetaXmin, (X1troc(50 + erv2)) + centroformxpr + DXform + ajuRZ, (-1 * Y1troc(50 + erv2)) + centroformypr + DYform, (X1troc(50 + erv2 + 1)) + centroformxpr + DXform + ajuRZ, (-1 * Y1troc(50 + erv2 + 1)) + centroformypr + DYform)

                            myGraphicsr3.DrawLine(PenRetaXmin, (X1troc(100 + erv2)) + centroformxpr + DXform + ajuRZ, (-1 * Y1troc(100 + erv2)) + centroformypr + DYform, (X1troc(100 + erv2 + 1)) + centroformxpr + DXform + ajuRZ, (-1 * Y1troc(100 + erv2 + 1)) + centroformypr + DYform)
                        Next

                    Next

                    ' The table count grows by the 30 fillet segments, so the animation step
                    ' includes them.
                    transp28 = transp28 + 30
                Else

                    'REFERENCIA_CANTORADSANG_V2

                    Dim Din As Double
                    Dim Leq As Double
                    Dim Leq2 As Double
                    Dim Alf3 As Double
                    Dim Dint As Double
                    Dim Dinterior As Double 'DIN3
                    Dim Xeq As Double
                    Dim Xeqx As Double
                    Dim alfaeqx As Double
                    Dim gamaGm As Double
                    Dim gamaGms As Double
                    Dim Dis1 As Double
                    Dim Xin As Double
                    Dim Alfa As Double
                    Dim x01pxd As Single
                    Dim y01pyd As Single
                    Dim deltacorang As Single
                    Dim deltacorang1 As Single
                    Dim deltacorang2 As Single
                    Dim deltacorang3 As Single

                    ' Din is the fillet centre radius, Leq its tangent length to the base circle,
                    ' and Leq2 = Leq − RPG3 marks a point on that tangent whose radius gives
                    ' Dinterior. The thickness angle at Dinterior (deslanggGS) places the flank
                    ' point Xin/Dis1, and the arc centre x01pxd/y01pyd lies RPG3 from it in
                    ' direction Alf3 − deslanggGS.
                    Din = (DIG3 / 2) + RPG3
                    Leq = Math.Sqrt((Din ^ 2) - ((DBG3 / 2) ^ 2))
                    Leq2 = Leq - RPG3
                    Alf3 = Math.Atan(Leq2 / (DBG3 / 2))
                    Dint = Math.Sqrt((Leq2 ^ 2) + ((DBG3 / 2) ^ 2))
                    Dinterior = Dint * 2
                    Xeq = ((DBG3 / (Dinterior)))
                    Xeqx = Math.Acos(Xeq)
                    alfaeqx = Math.Tan(Xeqx) - Xeqx
                    gamaGm = Math.Atan((Math.Tan(AHRADG3)) * (Dinterior / DPG3))
                    gamaGms = Math.Tan(gamaGm) - gamaGm
                    deslanggGS = (((Math.PI + (4 * XG3 * Math.Tan(ALFARADG3))) / (ZG3 * 2)) + EVOAPFG3) - alfaeqx
                    Dis1 = Dinterior * ((Math.Sin(deslanggGS * (Math.Cos(gamaGm) ^ 3)) / (Math.Cos(gamaGm) ^ 2)) / 2) / Math.Cos(AHRADG3)
                    Xin = Dinterior * (Math.Cos(deslanggGS)) / 2

                    If Preview.CheckBox6.Checked = True Then

                        If RODAG3 = 1 Then Dis1 = Dis1 - (FE1G3 / 2)
                        If RODAG3 = 2 Then Dis1 = Dis1 - (FE2 / 2)
                    End If

                    Alfa = Math.Atan((Xin) / (Dis1))

                    x01pxd = (RPG3 * Math.Sin(Alf3 - (deslanggGS))) + Xin

                    y01pyd = (RPG3 * Math.Cos(Alf3 - (deslanggGS))) + Dis1

                    ' Arc angles are in degrees. The upper arc starts at 180 + ψ and the mirrored
                    ' one at 90 + ψ, both sweeping 90 − 2ψ, and wheel 2 adds 180 to the starts.
                    ' For ψ = 0.05 rad (2.86 degrees) the sweep is about 84.3 degrees.
                    If RODAG3 = 2 Then
                        deltacorang = 180 + ((deslanggGS * 180 / Math.PI)) + 180
                        deltacorang1 = 90 - ((deslanggGS * 2 * 180 / Math.PI))
                        deltacorang2 = 90 + ((deslanggGS * 180 / Math.PI)) + 180
                        deltacorang3 = 90 - ((deslanggGS * 2 * 180 / Math.PI))
                    Else
                        deltacorang = 180 + ((deslanggGS * 180 / Math.PI))
                        deltacorang1 = 90 - ((deslanggGS * 2 * 180 / Math.PI))
                        deltacorang2 = 90 + ((deslanggGS * 180 / Math.PI))
                        deltacorang3 = 90 - ((deslanggGS * 2 * 180 / Math.PI))
                    End If

                    Dim myrec1x As Rectangle
                    myrec1x = New Rectangle()
                    '1 - traçado arcos com diametro 2rp concăntricos com circunferencia Leq
                    myrec1x.X = ((x01pxd) - RPG3) * escformdes + centroformxpr + DXform + ajuRZ
                    myrec1x.Y = ((y01pyd) - RPG3) * escformdes + centroformypr + DYform
                    myrec1x.Width = 2 * RPG3 * escformdes
                    myrec1x.Height = 2 * RPG3 * escformdes

                    Dim myrec1t As Rectangle
                    myrec1t = New Rectangle()
                    myrec1t.X = ((x01pxd) - RPG3) * escformdes + centroformxpr + DXform + ajuRZ
                    ' The mirrored box negates the centre Y, so its top edge is −(y + RPG3) rather
                    ' than y − RPG3.
                    myrec1t.Y = (-((y01pyd) + RPG3)) * escformdes + centroformypr + DYform
                    myrec1t.Width = 2 * RPG3 * escformdes
                    myrec1t.Height = 2 * RPG3 * escformdes

                    myGraphicsr3.DrawArc(PenRetaXmin, myrec1x, deltacorang, deltacorang1)
                    myGraphicsr3.DrawArc(PenRetaXmin, myrec1t, deltacorang2, deltacorang3)

                    Dim cont21 As Integer
                    Dim cont22 As Integer
                    'calcular pontos em funçăo novos das rodas - pontos circulos
                    For cont21 = 1 To ZG3 Step 1
                        x1a0 = x01pxd
                        y1a0 = y01pyd

                        ' These loops add 360/ZG3 per tooth where the flank loop subtracted it;
                        ' over k = 1..ZG3 both reach the same positions, as ZG3 = 4 gives 90, 180,
                        ' 270, 360 against −90 through −360. The upper arc start adds the tooth
                        ' angle and the mirrored one subtracts it, because mirroring reverses the
                        ' direction of angles.
                        If RODAG3 = 1 Then angrot = (((360) / ZG3) * cont21) + deslangprev
                        If RODAG3 = 2 Then angrot = (((360) / ZG3) * cont21) + deslangprev + 180
                        Gira_pontos_1()
                        myrec1x.X = ((x1af - RPG3) * escformdes + centroformxpr + DXform + ajuRZ)
                        myrec1x.Y = ((y1af - RPG3) * escformdes + centroformypr + DYform)  'raio ponto origem com y1
                        myrec1x.Width = 2 * RPG3 * escformdes
                        myrec1x.Height = 2 * RPG3 * escformdes
                        If RODAG3 = 2 Then
                            deltacorang = 180 + ((deslanggGS * 180 / Math.PI)) + (((360) / ZG3) * cont21 + deslangprev) + 180
                            deltacorang1 = (90 - ((deslanggGS * 2 * 180 / Math.PI)))
                        Else
                            deltacorang = (180 + ((deslanggGS * 180 / Math.PI))) + (((360) / ZG3) * cont21 + deslangprev)
                            deltacorang1 = (90 - ((deslanggGS * 2 * 180 / Math.PI)))
                        End If

                        myGraphicsr3.DrawArc(PenRetaXmin, myrec1x, deltacorang, deltacorang1)

                    Next
                    For cont22 = 1 To ZG3 Step 1
                        x1a0 = x01pxd
                        y1a0 = y01pyd

                        If RODAG3 = 1 Then angrot = (((360) / ZG3) * cont22) + deslangprev
                        If RODAG3 = 2 Then angrot = (((360) / ZG3) * cont22) + deslangprev + 180
                        Gira_pontos_1()
                        myrec1t.X = ((x1af - RPG3) * escformdes + centroformxpr + DXform + ajuRZ)
                        myrec1t.Y = ((-(y1af + RPG3)) * escformdes + centroformypr + DYform)  'raio ponto origem com y1
                        myrec1t.Width = 2 * RPG3 * escformdes
                        myrec1t.Height = 2 * RPG3 * escformdes
                        If RODAG3 = 2 Then
                            deltacorang2 = 90 + ((deslanggGS * 180 / Math.PI)) - (((360) / ZG3) * cont22 + deslangprev) + 180
                        Else
                            deltacorang2 = 90 + ((deslanggGS * 180 / Math.PI)) - (((360) / ZG3) * cont22 + deslangprev)
                        End If

                        myGraphicsr3.DrawArc(PenRetaXmin, myrec1t, deltacorang2, deltacorang3)

                    Next

                End If
            Else

                'REFERENCIA_CANTORADSANG_V1
                Dim RKN3 As Double
                Dim Dint2 As Double 'diamN 3
                Dim Dint As Double
                Dim df As Double
                Dim dp1 As Double
                Dim Ditot As Double
                Dim db1 As Double
                Dim alf3 As Double
                Dim a1 As Double
                Dim gamaGm As Double
                Dim gamaGms As Double
                Dim Aux0 As Double
                Dim Dis1 As Double
                Dim Xin As Double
                Dim Aux1 As Double
                Dim Xint As Single
                Dim Dinterior As Single 'DIN3
                Dim deltacorang2 As Single
                Dim deltacorang3 As Single
                Dim deltacorang4 As Single
                Dim deltacorang5 As Single
                Dim myrec1s As Rectangle
                Dim myrec1sd As Rectangle
                Dim k1 As Integer
                Dim k1i As Integer

                ' This is the same arc construction, used when the point loop found no diameter
                ' below DBG3, so RKN3 exceeds the base radius and the square root is taken of a
                ' positive number. Dint is the shortened tangent length, Ditot the diameter for
                ' the thickness angle Aux0, and Xint/Dinterior the arc centre before turning.
                RKN3 = DIG3 / 2 + RPG3
                Dint2 = Math.Sqrt((Math.Pow(RKN3, 2)) - (Math.Pow((DBG3 / 2), 2)))
                Dint = Dint2 - RPG3
                df = Math.Atan(Dint / (DBG3 / 2))
                dp1 = Math.Sqrt((Math.Pow(Dint, 2)) + (Math.Pow((DBG3 / 2), 2)))
                Ditot = dp1 * 2
                db1 = (DBG3 / (Ditot))
                alf3 = (Math.Acos(db1))
                a1 = (Math.Tan(alf3)) - (alf3)
                gamaGm = Math.Atan((Math.Tan(AHRADG3)) * (Ditot / DPG3))
                gamaGms = Math.Tan(gamaGm) - gamaGm
                Aux0 = (Math.PI + (4 * XG3 * Math.Tan(ALFARADG3))) / (ZG3 * 2) + EVOAPFG3 - a1
                Dis1 = Ditot * ((Math.Sin(Aux0 * (Math.Cos(gamaGm) ^ 3)) / (Math.Cos(gamaGm) ^ 2)) / 2) / Math.Cos(AHRADG3)
                Xin = (Ditot * (Math.Cos(Aux0))) / 2
                If Preview.CheckBox6.Checked = True Then
                    If RODAG3 = 1 Then Dis1 = Dis1 - (FE1G3 / 2)
                    If RODAG3 = 2 Then Dis1 = Dis1 - (FE2 / 2)
                End If


                Aux1 = Math.Atan(Xin / Dis1)

                Xint = RPG3 * Math.Sin(df - Aux0) + Xin
                Dinterior = RPG3 * Math.Cos(df - Aux0) + Dis1

                myrec1s = New Rectangle()
                myrec1sd = New Rectangle()

                For k1 = 1 To ZG3

                    x1a0 = Xint
                    y1a0 = Dinterior

                    If RODAG3 = 1 Then angrot = (360 / ZG3 * k1) + deslangprev
                    If RODAG3 = 2 Then angrot = (360 / ZG3 * k1) + deslangprev + 180
                    Gira_pontos_1()

                    myrec1s.X = ((x1af - RPG3) * escformdes + centroformxpr + DXform + ajuRZ)
                    myrec1s.Y = ((y1af - RPG3) * escformdes + centroformypr + DYform)  'raio ponto origem com y1
                    myrec1s.Width = 2 * RPG3 * escformdes
                    myrec1s.Height = 2 * RPG3 * escformdes

                    If RODAG3 = 2 Then
                        deltacorang2 = (180 + ((Aux0 * 180 / Math.PI))) + ((360 / ZG3) * k1 + deslangprev) + 180
                        deltacorang3 = (90 - ((Aux0 * 2 * 180 / Math.PI)))

                    Else

                        deltacorang2 = (180 + ((Aux0 * 180 / Math.PI))) + ((360 / ZG3) * k1 + deslangprev)
                        deltacorang3 = (90 - ((Aux0 * 2 * 180 / Math.PI)))
                    End If

                    myGraphicsr3.DrawArc(PenRetaXmin, myrec1s, deltacorang2, deltacorang3)


                Next

                For k1i = 1 To ZG3

                    x1a0 = Xint
                    y1a0 = Dinterior

                    If RODAG3 = 1 Then angrot = (360 / ZG3 * k1i) + deslangprev
                    If RODAG3 = 2 Then angrot = (360 / ZG3 * k1i) + deslangprev + 180
                    Gira_pontos_1()

                    myrec1sd.X = ((x1af - RPG3) * escformdes + centroformxpr + DXform + ajuRZ)
                    myrec1sd.Y = ((-(y1af + RPG3)) * escformdes + centroformypr + DYform)  'raio ponto origem com y1
                    myrec1sd.Width = 2 * RPG3 * escformdes
                    myrec1sd.Height = 2 * RPG3 * escformdes

                    If RODAG3 = 2 Then
                        deltacorang4 = 90 + ((Aux0 * 180 / Math.PI)) - ((360 / ZG3) * k1i + deslangprev) + 180
                        deltacorang5 = 90 - ((Aux0 * 2 * 180 / Math.PI))

                    Else

                        deltacorang4 = 90 + ((Aux0 * 180 / Math.PI)) - ((360 / ZG3) * k1i + deslangprev)
                        deltacorang5 = 90 - ((Aux0 * 2 * 180 / Math.PI))
                    End If

                    myGraphicsr3.DrawArc(PenRetaXmin, myrec1sd, deltacorang4, deltacorang5)


                Next

            End If
        End If

saltoescalonexterno:
        contag3 = 1
        Dim cont9f As Integer
        Dim cont9 As Integer

        ' When Ang_animacao is non-zero, each first-tooth table segment from entry 2 to transp28
        ' is turned by angANI and drawn with PenAnimada1, together with a copy whose Y values were
        ' negated first for the other flank. The table entries are overwritten with the turned
        ' coordinates. Wheel 1 turns by Ang_animacao plus its offset; wheel 2 turns the opposite
        ' way by Ang_animacao·Reltransz1z2, with its own offset and 180 degrees.
        If Ang_animacao <> 0 Then

            BitmapPREV = Preview.PictureBox2.Image

            For cont9 = 1 To 1

                ' There is a single pass, so cont9 − 1 is 0 and angANI2 always ends as 0; only
                ' angANI takes effect.
                angANI2 = (-360) / ZG3

                If RODAG3 = 1 Then angANI = (Ang_animacao) + (deslangprev + 0)
                If RODAG3 = 2 Then angANI = (-((Ang_animacao * Reltransz1z2) + ((-360) / ZG3 + deslangprev) + 180))
                angANI2 = angANI2 * (cont9 - 1)

                For cont9f = 2 To transp28

                    XI2Matriztotal(cont9f) = XIMatriztotal(cont9f)
                    YI2Matriztotal(cont9f) = -YIMatriztotal(cont9f)
                    XF2Matriztotal(cont9f) = XFMatriztotal(cont9f)
                    YF2Matriztotal(cont9f) = -YFMatriztotal(cont9f)

                    Gira_pontos_1_ANI(XIMatriztotal(cont9f), YIMatriztotal(cont9f), angANI + angANI2)
                    XIMatriztotal(cont9f) = XaposROT
                    YIMatriztotal(cont9f) = YaposROT
                    Gira_pontos_1_ANI(XFMatriztotal(cont9f), YFMatriztotal(cont9f), angANI + angANI2)
                    XFMatriztotal(cont9f) = XaposROT
                    YFMatriztotal(cont9f) = YaposROT
                    myGraphicsr3.DrawLine(PenAnimada1, XIMatriztotal(cont9f) + centroformxpr + DXform + ajuRZ, YIMatriztotal(cont9f) + centroformypr + DYform, XFMatriztotal(cont9f) + centroformxpr + DXform + ajuRZ, YFMatriztotal(cont9f) + centroformypr + DYform)


                    Gira_pontos_1_ANI(XI2Matriztotal(cont9f), YI2Matriztotal(cont9f), angANI + angANI2)
                    XI2Matriztotal(cont9f) = XaposROT
                    YI2Matriztotal(cont9f) = YaposROT
                    Gira_pontos_1_ANI(XF2Matriztotal(cont9f), YF2Matriztotal(cont9f), angANI + angANI2)
                    XF2Matriztotal(cont9f) = XaposROT
                    YF2Matriztotal(cont9f) = YaposROT
                    myGraphicsr3.DrawLine(PenAnimada1, XI2Matriztotal(cont9f) + centroformxpr + DXform + ajuRZ, YI2Matriztotal(cont9f) + centroformypr + DYform, XF2Matriztotal(cont9f) + centroformxpr + DXform + ajuRZ, YF2Matriztotal(cont9f) + centroformypr + DYform)


                Next
                Dim deslangv1 As Single
                deslangv1 = Reltransz1z2

                ' The tip arcs of both wheels are redrawn at the animated angle, wheel 1 forward
                ' by Ang_animacao and wheel 2 back by Ang_animacao·Reltransz1z2, using the
                ' rectangles and angles stored when each wheel was last drawn.
                myGraphicsr3.DrawArc(PenAnimada1, myRectangle_ANI1, anginiEXT1 + (Ang_animacao), angfiniEXT1)
                myGraphicsr3.DrawArc(PenAnimada1, myRectangle_ANI2, anginiEXT2 - Ang_animacao * deslangv1, angfiniEXT2)

            Next

        End If
        ' Each segment in the file takes four lines, x1, y1, x2, y2, in drawing units that are
        ' multiplied by escformdes and placed on the same centre. PrevInvoVao picks between the
        ' two files in caminho, and a missing file makes File.OpenText throw.
        If PrevInvoyn = 1 Then
            If PrevInvoVao = 1 Then
                Using leitor As StreamReader = File.OpenText(caminho + "Matrix_vao.txt")
                    While leitor.Peek >= 0
                        transp20 = leitor.ReadLine()
                        transp21 = leitor.ReadLine()
                        transp22 = leitor.ReadLine()
                        transp23 = leitor.ReadLine()

                        myGraphicsr3.DrawLine(PenRetaEscalon1Z, (transp20) * escformdes + centroformxpr + DXform + ajuRZ, (transp21) * escformdes + centroformypr + DYform, (transp22) * escformdes + centroformxpr + DXform + ajuRZ, (transp23) * escformdes + centroformypr + DYform)
                    End While
                End Using

            Else

                Using leitor As StreamReader = File.OpenText(caminho + "Matrix_acab.txt")
                    While leitor.Peek >= 0
                        transp20 = leitor.ReadLine()
                        transp21 = leitor.ReadLine()
                        transp22 = leitor.ReadLine()
                        transp23 = leitor.ReadLine()

                        myGraphicsr3.DrawLine(PenRetaEscalon1Z, (transp20) * escformdes + centroformxpr + DXform + ajuRZ, (transp21) * escformdes + centroformypr + DYform, (transp22) * escformdes + centroformxpr + DXform + ajuRZ, (transp23) * escformdes + centroformypr + DYform)
                    End While
                End Using

            End If
        End If
        If PrevSFCO = 2 Then
            ' Same four-line segment format, read from Matrix_sfco.txt in caminhosf and drawn with
            ' PenCirDa when PrevSFCO is 2.
            Using leitor As StreamReader = File.OpenText(caminhosf + "Matrix_sfco.txt")
                While leitor.Peek >= 0
                    transp20 = leitor.ReadLine()
                    transp21 = leitor.ReadLine()
                    transp22 = leitor.ReadLine()
                    transp23 = leitor.ReadLine()

                    myGraphicsr3.DrawLine(PenCirDa, (transp20) * escformdes + centroformxpr + DXform + ajuRZ, (transp21) * escformdes + centroformypr + DYform, (transp22) * escformdes + centroformxpr + DXform + ajuRZ, (transp23) * escformdes + centroformypr + DYform)
                End While
            End Using
        End If

        ' The pens are disposed before the bitmap is handed over; myGraphicsr3 stays open until
        ' the next call disposes it at the top.
        PenCirculoP.Dispose() : PenRetaXmin.Dispose() : PenRetaXmin1Z.Dispose() : PenRetaEscalon.Dispose() : PenRetaEscalon1Z.Dispose()
        PenCirDb.Dispose() : PenCirculoHeelP.Dispose() : PenCirculoExtP.Dispose() : PenCirDs.Dispose() : PenCirDa.Dispose()
        PenCirDp.Dispose() : PenCirDh.Dispose() : PenMuestra.Dispose() : PenAnimada1.Dispose() : PenAnimada2.Dispose()

        ' Assigning PrintImagem to the picture box shows the finished drawing.
        Preview.PictureBox2.Image = PrintImagem

    End Sub

End Module
