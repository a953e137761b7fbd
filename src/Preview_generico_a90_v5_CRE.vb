' Redraws a toothed profile preview onto the PrintImagem_CRE bitmap and shows it in
' Preview_CRE.PictureBox2_CRE. Scale and offsets come from the form's text boxes. One half-profile
' is sampled at up to 201 diameters and stored as scaled points in XF1escalaPRE_CRE, then placed
' at ZG4 angular positions and mirrored across the X axis to draw both flanks, alongside reference
' circles. Depending on check boxes and on whether sampling reached DBG4, the inner end is closed
' with a straight segment, a computed 30-point curve or radius-RPG4 arcs. Segments from the first
' position are recorded in the Matriztotal arrays, which the animation step turns by
' Ang_animacao_CRE and redraws, and RODAG4 (1 or 2) selects colours, a 180° turn and offsets.
Imports System.Drawing.Drawing2D

Module Preview_generico_a90_v5_CRE
    ''' <summary>
    ''' All geometry comes from module-level globals such as DEG4, DIG4, DBG4, DPG4, ZG4 and RODAG4,
    ''' which have to hold their values before the call. ZG4 divides every per-position angle, so it
    ''' has to be nonzero. RODAG4 values other than 1 or 2 skip most of the colour, offset and
    ''' rotation branches.
    ''' </summary>
    Sub Redesenha_preview_generico_a90_CRE()

        ' Every draw call below targets this Graphics, so the lines land in the PrintImagem_CRE
        ' bitmap, which only appears on screen when it is assigned to PictureBox2_CRE at the end.
        myGraphicsr4 = System.Drawing.Graphics.FromImage(PrintImagem_CRE)

        primeiraimg_CRE = 1

        ' Line width from the track bar; only the pens chosen in the RODAG4 branches use it, while
        ' the fixed-colour pens keep their own widths.
        Espess_linha_CRE = Preview_CRE.TrackBar1_CRE.Value

        Dim drawPenv_CRE As New Pen(Color.Green, 1)
        ' Each configurable pen follows one pattern: created with a default colour and width, then
        ' replaced by that same default if its check box is ticked, otherwise by green (RODAG4 =
        ' 1) or blue (RODAG4 = 2) at Espess_linha_CRE width. The old pen is disposed before each
        ' replacement, so only the final object reaches the disposal loop at the end.
        Dim drawPen1_CRE As New Pen(Color.Red, 2)
        ' CheckBox4_CRE governs drawPen1_CRE and drawPen1_ANT_CRE, CheckBox3_CRE the two orange
        ' pens and CheckBox5_CRE drawPen4_CRE; with RODAG4 neither 1 nor 2, an unticked box leaves
        ' the default red, orange or light blue pen in place.
        If Preview_CRE.CheckBox4_CRE.Checked Then
            drawPen1_CRE.Dispose() : drawPen1_CRE = New Pen(Color.Red, 2)
        Else
            If RODAG4 = 1 Then drawPen1_CRE.Dispose() : drawPen1_CRE = New Pen(Color.Green, Espess_linha_CRE)
            If RODAG4 = 2 Then drawPen1_CRE.Dispose() : drawPen1_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        End If
        Dim drawPen1_ANT_CRE As New Pen(Color.Red, 2)
        If Preview_CRE.CheckBox4_CRE.Checked Then
            drawPen1_ANT_CRE.Dispose() : drawPen1_ANT_CRE = New Pen(Color.Red, 2)
        Else
            If RODAG4 = 1 Then drawPen1_ANT_CRE.Dispose() : drawPen1_ANT_CRE = New Pen(Color.Green, Espess_linha_CRE)
            If RODAG4 = 2 Then drawPen1_ANT_CRE.Dispose() : drawPen1_ANT_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        End If
        Dim drawPen2_ANT_CRE As New Pen(Color.Orange, 2)
        If Preview_CRE.CheckBox3_CRE.Checked Then
            drawPen2_ANT_CRE.Dispose() : drawPen2_ANT_CRE = New Pen(Color.Orange, 2)
        Else
            If RODAG4 = 1 Then drawPen2_ANT_CRE.Dispose() : drawPen2_ANT_CRE = New Pen(Color.Green, Espess_linha_CRE)
            If RODAG4 = 2 Then drawPen2_ANT_CRE.Dispose() : drawPen2_ANT_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        End If
        Dim drawPen2_CRE As New Pen(Color.Orange, 2)
        If Preview_CRE.CheckBox3_CRE.Checked Then
            drawPen2_CRE.Dispose() : drawPen2_CRE = New Pen(Color.Orange, 2)
        Else
            If RODAG4 = 1 Then drawPen2_CRE.Dispose() : drawPen2_CRE = New Pen(Color.Green, Espess_linha_CRE)
            If RODAG4 = 2 Then drawPen2_CRE.Dispose() : drawPen2_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        End If
        Dim drawPen4_CRE As New Pen(Color.LightBlue, 2)
        If Preview_CRE.CheckBox5_CRE.Checked Then
            drawPen4_CRE.Dispose() : drawPen4_CRE = New Pen(Color.LightBlue, 2)
        Else
            If RODAG4 = 1 Then drawPen4_CRE.Dispose() : drawPen4_CRE = New Pen(Color.Green, Espess_linha_CRE)
            If RODAG4 = 2 Then drawPen4_CRE.Dispose() : drawPen4_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        End If
        Dim drawPen5_CRE As New Pen(Color.LightGreen, 1)
        ' drawPen3_CRE has no check box: it always takes the RODAG4 colour at the track-bar width
        ' and draws the outer arcs.
        Dim drawPen3_CRE As New Pen(Color.Green, Espess_linha_CRE)
        If RODAG4 = 1 Then drawPen3_CRE.Dispose() : drawPen3_CRE = New Pen(Color.Green, Espess_linha_CRE)
        If RODAG4 = 2 Then drawPen3_CRE.Dispose() : drawPen3_CRE = New Pen(Color.Blue, Espess_linha_CRE)
        Dim drawPen6_CRE As New Pen(Color.Black, 1)
        If RODAG4 = 1 Then drawPen6_CRE.Dispose() : drawPen6_CRE = New Pen(Color.Black, 1)
        If RODAG4 = 2 Then drawPen6_CRE.Dispose() : drawPen6_CRE = New Pen(Color.Black, 1)
        Dim drawPen9_CRE As New Pen(Color.Black, Espess_linha_CRE)
        Dim drawPen10_CRE As New Pen(Color.Orange, 1)
        Dim drawPen11_CRE As New Pen(Color.Black, 1)
        Dim drawPen12_CRE As New Pen(Color.LightGreen, 1)
        ' pen32_CRE draws every element of the animation overlay.
        Dim pen32_CRE As Pen = New Pen(Color.DarkViolet, 2)
        Dim pen31_CRE As Pen = New Pen(Color.DarkSalmon, 2)


        ' Number of sampling steps; arrays declared with this bound hold indices 0 to 200, and
        ' index n_CRE holds the end point projected onto the DIG4 circle.
        Dim n_CRE As Integer = 200

        Dim myRectangle_total_CRE, myRectangle1_CRE, myRectangle_i_CRE As Rectangle

        ' The text box contents are converted implicitly to numbers, so text that is not numeric
        ' raises an InvalidCastException before any drawing happens.
        DXform_CRE = Preview_CRE.DXformc_CRE.Text
        DYform_CRE = Preview_CRE.DYformc_CRE.Text
        escform_CRE = Preview_CRE.escformc_CRE.Text
        FatorAjEsc_CRE = Preview_CRE.FatorAjEscc_CRE.Text

        ' Single factor turning model lengths into pixels; escform 4 and FatorAjEsc 1.25 give 5,
        ' so a diameter of 40 becomes a 200-pixel circle.
        escformdes_CRE = escform_CRE * FatorAjEsc_CRE
        ' desigualdentedesenho is a horizontal pixel shift added to every X coordinate, and
        ' deslangprev_CRE an angular offset in degrees added to every per-position rotation;
        ' RODAG4 = 1 uses zero for both.
        Dim desigualdentedesenho As Single
        If RODAG4 = 1 Then
            desigualdentedesenho = 0
            deslangprev_CRE = 0
        End If
        If RODAG4 = 2 Then
            ' With Monta_CkBox8_CRE ticked, the RODAG4 = 2 drawing is shifted by ECRealG4 at
            ' drawing scale and turned by 180/ZG4, half of the 360/ZG4 step between positions.
            If Preview_CRE.Monta_CkBox8_CRE.Checked Then
                desigualdentedesenho = ECRealG4 * escformdes_CRE
                deslangprev_CRE = 180 / ZG4
            Else
                desigualdentedesenho = 0
                ' Without that box the half-step turn applies only when ZG4 is odd: ZG4 = 24 gives
                ' 0, while ZG4 = 25 gives 180/25 = 7.2 degrees.
                If ((ZG4 / 2) = Int(ZG4 / 2)) Then
                    deslangprev_CRE = 0
                Else
                    deslangprev_CRE = 180 / ZG4
                End If
            End If
        End If


        ' When both boxes are ticked the centre moves to 300 − ECRealG4·scale/2. Adding
        ' desigualdentedesenho then puts a RODAG4 = 1 drawing at that x and a RODAG4 = 2 drawing
        ' at 300 + ECRealG4·scale/2. Otherwise centroformxpr_CRE keeps whatever value it already
        ' had.
        If Preview_CRE.Monta_CkBox8_CRE.Checked Then
            If Preview_CRE.CheckBox2_CRE.Checked Then centroformxpr_CRE = 300 - ((ECRealG4 / 2) * escformdes_CRE)
        End If

        ' Per-sample buffers indexed 0..n_CRE: rho0 is the sampled diameter, phi and rho1 the
        ' unscaled Y and X of the profile point, and Xponto_new/Yponto_new their pixel values,
        ' which are later reused for turned points.
        Dim rho1_CRE(n_CRE), rho0_CRE(n_CRE), phi_CRE(n_CRE), xpont_new_CRE(n_CRE), ypont_new_CRE(n_CRE), Xponto_new_CRE(n_CRE), Yponto_new_CRE(n_CRE) As Single

        Dim transp_CRE As Integer = 0

        Dim teta_CRE(n_CRE), Tet0y_CRE, Tet0_CRE, invol0_CRE As Double

        Dim involY_CRE As Double
        Dim TetY_CRE, EY_CRE As Double

        Dim X1C_CRE(n_CRE), Y1C_CRE(n_CRE) As Single

        ' First evaluation at DEG4 before it is enlarged. It fixes ANG_DiaEXT_CRE and
        ' PX/PY_DiaEXT_CRE, the half-angle used by the outer arcs drawn later, so it has to run
        ' before DEG4 changes below.
        rho0_CRE(0) = DEG4
        Tet0y_CRE = DBG4 / rho0_CRE(0)
        ' Acos needs DBG4/rho0 to be at most 1, so DEG4 has to be at least DBG4 here; tan(a) − a
        ' is the involute function of that angle.
        Tet0_CRE = Math.Acos(Tet0y_CRE)
        invol0_CRE = Math.Tan(Tet0_CRE) - Tet0_CRE
        ' EY_CRE grows with AHRADG4 and with rho0/DPG4; with AHRADG4 = 0 it is 0, cos(EY) is 1 and
        ' the formulas below reduce to a plain polar point.
        EY_CRE = Math.Atan((Math.Tan(AHRADG4)) * (rho0_CRE(0) / DPG4))
        involY_CRE = Math.Tan(EY_CRE) - EY_CRE
        ' Angle of the sample point: a term depending only on ZG4, XG4, ALFARADG4 and EVOAPFG4,
        ' minus the involute at this diameter. For ZG4 = 20, XG4 = 0 and EVOAPFG4 = 0 the first
        ' term is π/40 ≈ 0.0785 rad.
        TetY_CRE = ((Math.PI + 4 * XG4 * (Math.Tan(ALFARADG4))) / (2 * ZG4)) + (EVOAPFG4) - invol0_CRE

        ' Because ^ binds tighter than *, the sine argument is TetY·cos(EY)³. With AHRADG4 = 0
        ' this gives phi = rho0·sin(TetY)/2 and rho1 = rho0·cos(TetY)/2, the point at radius
        ' rho0/2 and angle TetY; rho0 = 50 and TetY = 0.05 give (24.97, 1.25).
        phi_CRE(0) = rho0_CRE(0) * ((((Math.Sin(TetY_CRE * (Math.Cos(EY_CRE)) ^ 3)) / ((Math.Cos(EY_CRE)) ^ 2)) / 2) / Math.Cos(AHRADG4))
        rho1_CRE(0) = rho0_CRE(0) * (Math.Cos(TetY_CRE) / 2)

        ' Half-angle of the outer arc in radians. When CheckBox6_CRE is ticked it is narrowed by
        ' asin(FE1G4/DEG4), the angle that FE1G4/2 subtends at radius DEG4/2; FE1G4 = 1 and DEG4 =
        ' 50 take off about 0.02 rad.
        ANG_DiaEXTrad_CRE = TetY_CRE

        If Preview_CRE.CheckBox6_CRE.Checked Then
            If RODAG4 = 1 Then
                ' Subtracting FE1G4/2 from the Y coordinate narrows each half-profile by that
                ' amount, so the mirrored pair loses FE1G4 in total; every later use of this
                ' formula repeats the adjustment.
                phi_CRE(0) = phi_CRE(0) - FE1G4 / 2
                ANG_DiaEXTrad_CRE = TetY_CRE - Math.Asin((FE1G4 / 2) / (DEG4 / 2))
            End If
            If RODAG4 = 2 Then
                phi_CRE(0) = phi_CRE(0) - FE1G4 / 2
                ANG_DiaEXTrad_CRE = TetY_CRE - Math.Asin((FE1G4 / 2) / (DEG4 / 2))
            End If
        End If

        Xponto_new_CRE(0) = rho1_CRE(0) * escformdes_CRE
        Yponto_new_CRE(0) = phi_CRE(0) * escformdes_CRE

        ' Outer point and its angle in degrees are stored in globals, and they keep the values
        ' computed with the unenlarged DEG4.
        PX_DiaEXT_CRE = Xponto_new_CRE(0)
        PY_DiaEXT_CRE = Yponto_new_CRE(0)
        ANG_DiaEXT_CRE = ANG_DiaEXTrad_CRE * 180 / Math.PI

        XIMatriztotal_CRE(0) = Xponto_new_CRE(0)
        YIMatriztotal_CRE(0) = Yponto_new_CRE(0)

        ' DEG4 is enlarged by 2·MG4 so sampling starts outside the outer circle. It is restored
        ' after the sampling loop and before the outer circle is drawn, so the circle and arcs use
        ' the original value.
        If Preview_CRE.Evoinfinta6_CRE.Checked Then
            DEG4 = DEG4 + (2 * MG4)
        Else
            DEG4 = DEG4
        End If

        rho0_CRE(0) = DEG4
        ' Step between samples, chosen so that rho0 reaches about DIG4 at i = 200; for DEG4 = 50
        ' and DIG4 = 40 without enlargement, each step is 0.05.
        Dim Increm_CRE As Double = (DEG4 - DIG4) / n_CRE

        ' Point 0 is recomputed at the enlarged diameter and overwrites the first-pass values in
        ' the arrays, while ANG_DiaEXT_CRE keeps the first-pass result.
        Tet0y_CRE = DBG4 / rho0_CRE(0)
        Tet0_CRE = Math.Acos(Tet0y_CRE)
        invol0_CRE = Math.Tan(Tet0_CRE) - Tet0_CRE
        EY_CRE = Math.Atan((Math.Tan(AHRADG4)) * (rho0_CRE(0) / DPG4))
        involY_CRE = Math.Tan(EY_CRE) - EY_CRE
        TetY_CRE = ((Math.PI + 4 * XG4 * (Math.Tan(ALFARADG4))) / (2 * ZG4)) + (EVOAPFG4) - invol0_CRE

        phi_CRE(0) = rho0_CRE(0) * ((((Math.Sin(TetY_CRE * (Math.Cos(EY_CRE)) ^ 3)) / ((Math.Cos(EY_CRE)) ^ 2)) / 2) / Math.Cos(AHRADG4))
        rho1_CRE(0) = rho0_CRE(0) * (Math.Cos(TetY_CRE) / 2)

        If Preview_CRE.CheckBox6_CRE.Checked Then
            If RODAG4 = 1 Then phi_CRE(0) = phi_CRE(0) - FE1G4 / 2
            If RODAG4 = 2 Then phi_CRE(0) = phi_CRE(0) - FE1G4 / 2
        End If

        Xponto_new_CRE(0) = rho1_CRE(0) * escformdes_CRE
        Yponto_new_CRE(0) = phi_CRE(0) * escformdes_CRE

        ' Index 0 of XIMatriztotal_CRE is the start of the recorded segment chain that the
        ' animation step reads.
        XIMatriztotal_CRE(0) = Xponto_new_CRE(0)
        YIMatriztotal_CRE(0) = Yponto_new_CRE(0)

        ' Samples the half-profile inward from the enlarged DEG4; the loop stops at the first
        ' diameter below DBG4.
        For i_CRE = 1 To n_CRE

            rho0_CRE(i_CRE) = rho0_CRE(0) - Increm_CRE * i_CRE

            ' Acos of DBG4/rho0 is undefined above 1, so a diameter below DBG4 is clamped to DBG4,
            ' and transp_CRE marks that the profile reached it. Because rho0 ends near DIG4, this
            ' branch runs whenever DIG4 lies clearly below DBG4.
            If rho0_CRE(i_CRE) < (DBG4) Then
                rho0_CRE(i_CRE) = DBG4
                transp_CRE = 1
                transp8cre = transp_CRE
            Else
                transp_CRE = 0
                ' transp7cre tracks the last sampled index and becomes the number of points drawn
                ' for each position.
                transp7cre = i_CRE
            End If

            Tet0y_CRE = DBG4 / rho0_CRE(i_CRE)
            Tet0_CRE = Math.Acos(Tet0y_CRE)
            invol0_CRE = Math.Tan(Tet0_CRE) - Tet0_CRE
            EY_CRE = Math.Atan((Math.Tan(AHRADG4)) * (rho0_CRE(i_CRE) / DPG4))
            involY_CRE = Math.Tan(EY_CRE) - EY_CRE
            TetY_CRE = ((Math.PI + 4 * XG4 * (Math.Tan(ALFARADG4))) / (2 * ZG4)) + (EVOAPFG4) - invol0_CRE

            phi_CRE(i_CRE) = rho0_CRE(i_CRE) * ((((Math.Sin(TetY_CRE * (Math.Cos(EY_CRE)) ^ 3)) / ((Math.Cos(EY_CRE)) ^ 2)) / 2) / Math.Cos(AHRADG4))
            rho1_CRE(i_CRE) = rho0_CRE(i_CRE) * (Math.Cos(TetY_CRE) / 2)

            If Preview_CRE.CheckBox6_CRE.Checked Then
                If RODAG4 = 1 Then phi_CRE(i_CRE) = phi_CRE(i_CRE) - FE1G4 / 2
                If RODAG4 = 2 Then phi_CRE(i_CRE) = phi_CRE(i_CRE) - FE1G4 / 2
            End If

            Xponto_new_CRE(i_CRE) = rho1_CRE(i_CRE) * escformdes_CRE
            Yponto_new_CRE(i_CRE) = phi_CRE(i_CRE) * escformdes_CRE

            ' XF1escalaPRE_CRE keeps the unturned scaled profile; Xponto_new_CRE is overwritten
            ' with turned points later, so the position loops read from this copy.
            XF1escalaPRE_CRE(i_CRE) = Xponto_new_CRE(i_CRE)
            YF1escalaPRE_CRE(i_CRE) = Yponto_new_CRE(i_CRE)


            If transp_CRE = 1 Then

                If transp8cre = 3 Then
                    Exit For
                End If

                ' Angle of the previous point as seen from the centre; the end point goes on the
                ' DIG4 circle at that same angle. DIG4 = 40, an angle of 0.1 rad and scale 5 give
                ' (99.5, 9.98).
                Dim angulo_final_CRE As Single = Math.Atan(phi_CRE(i_CRE - 1) / rho1_CRE(i_CRE - 1))

                Yponto_new_CRE(n_CRE) = ((DIG4 / 2) * Math.Sin(angulo_final_CRE)) * escformdes_CRE
                Xponto_new_CRE(n_CRE) = ((DIG4 / 2) * Math.Cos(angulo_final_CRE)) * escformdes_CRE

                XF1escalaPRE_CRE(n_CRE) = Xponto_new_CRE(n_CRE)
                YF1escalaPRE_CRE(n_CRE) = Yponto_new_CRE(n_CRE)

                ' The clamped index itself is included in transp7cre, so the position loop still
                ' draws up to it.
                transp7cre = i_CRE

                ' transp11cre/transp12cre (last profile point) and transp13cre/transp14cre
                ' (projected end point; index 200 is n_CRE) bound the segment or curve that joins
                ' the profile to the DIG4 circle.
                transp11cre = XF1escalaPRE_CRE(i_CRE - 1)
                transp12cre = YF1escalaPRE_CRE(i_CRE - 1)
                transp13cre = XF1escalaPRE_CRE(200)
                transp14cre = YF1escalaPRE_CRE(200)

                Exit For

            End If

        Next


        If Preview_CRE.Evoinfinta6_CRE.Checked Then
            DEG4 = DEG4 - (2 * MG4)
        Else
            DEG4 = DEG4
        End If

        ' Square around the drawing centre whose side is DEG4 at scale, so DrawArc traces the
        ' outer circle; assigning to Rectangle fields rounds to whole pixels. DEG4 = 50 at scale 5
        ' gives side 250 and X = centre − 125.
        myRectangle_total_CRE.X = (-(DEG4 / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
        myRectangle_total_CRE.Y = (-(DEG4 / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
        myRectangle_total_CRE.Width = (DEG4) * escformdes_CRE
        myRectangle_total_CRE.Height = (DEG4) * escformdes_CRE

        If RODAG4 = 1 Then
            Dim ZGraus, desen As Single
            deslangprev_CRE = 0
            desen = deslangprev_CRE
            ZGraus = ZG4

            ' One arc per position, each spanning 2·ANG_DiaEXT_CRE and centred on j·360/ZGraus
            ' degrees, with GDI+ measuring angles clockwise from the positive X axis. For ZG4 = 20
            ' and a 5° half-angle the arcs start at −5°, 13°, 31° and so on, each 10° long.
            myGraphicsr4.DrawArc(drawPen3_CRE, myRectangle_total_CRE, (-1 * ANG_DiaEXT_CRE) + desen, 2 * ANG_DiaEXT_CRE)
            ' The first arc's start and sweep are kept in globals so the animation overlay can
            ' redraw it shifted by Ang_animacao_CRE.
            anginiEXT1_CRE = (-1 * ANG_DiaEXT_CRE) + desen
            angfiniEXT1_CRE = 2 * ANG_DiaEXT_CRE
            For j_CRE As Integer = 1 To ZGraus - 1
                myGraphicsr4.DrawArc(drawPen3_CRE, myRectangle_total_CRE, (-1 * ANG_DiaEXT_CRE) + ((360 / ZGraus) * j_CRE) + desen, 2 * ANG_DiaEXT_CRE)
            Next
        End If


        If RODAG4 = 2 Then
            Dim ZGraus, desen As Single

            desen = deslangprev_CRE
            ZGraus = ZG4
            ' Same as the RODAG4 = 1 arcs but turned by 180° plus deslangprev_CRE; its start and
            ' sweep feed the second animated arc.
            myGraphicsr4.DrawArc(drawPen3_CRE, myRectangle_total_CRE, (-1 * ANG_DiaEXT_CRE) + 180 + desen, 2 * ANG_DiaEXT_CRE)
            anginiEXT2_CRE = (-1 * ANG_DiaEXT_CRE) + 180 + desen
            angfiniEXT2_CRE = 2 * ANG_DiaEXT_CRE
            For j_CRE As Integer = 1 To ZGraus - 1
                myGraphicsr4.DrawArc(drawPen3_CRE, myRectangle_total_CRE, (-1 * ANG_DiaEXT_CRE) + ((360 / ZGraus) * j_CRE) + 180 + desen, 2 * ANG_DiaEXT_CRE)
            Next
        End If

        myRectangle1_CRE.X = (-(DIG4 / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
        myRectangle1_CRE.Y = (-(DIG4 / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
        myRectangle1_CRE.Width = (DIG4) * escformdes_CRE
        myRectangle1_CRE.Height = (DIG4) * escformdes_CRE

        myGraphicsr4.DrawArc(drawPen4_CRE, myRectangle1_CRE, 0, 360)

        If RODAG4 = 2 Then
            If Preview_CRE.DiaQQck2_CRE.Checked Then
                Dim myRectangle1_DIAQ2_CRE As Rectangle
                ' Diameter typed into DiaQQc2_CRE, drawn as a thin black circle for RODAG4 = 2
                ' only; text that is not numeric fails the implicit conversion.
                Dim DIAMQUEBRADOZ2_CRE As Double = Preview_CRE.DiaQQc2_CRE.Text
                myRectangle1_DIAQ2_CRE.X = (-(DIAMQUEBRADOZ2_CRE / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                myRectangle1_DIAQ2_CRE.Y = (-(DIAMQUEBRADOZ2_CRE / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                myRectangle1_DIAQ2_CRE.Width = (DIAMQUEBRADOZ2_CRE) * escformdes_CRE
                myRectangle1_DIAQ2_CRE.Height = (DIAMQUEBRADOZ2_CRE) * escformdes_CRE

                myGraphicsr4.DrawArc(drawPen6_CRE, myRectangle1_DIAQ2_CRE, 0, 360)
            End If
        End If


        If Preview_CRE.CheckBox9_CRE.Checked Then
            myRectangle_i_CRE.X = (-(DBG4 / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
            myRectangle_i_CRE.Y = (-(DBG4 / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
            myRectangle_i_CRE.Width = (DBG4) * escformdes_CRE
            myRectangle_i_CRE.Height = (DBG4) * escformdes_CRE
            ' The 20-7-3-7 dash pattern, in multiples of the pen width, gives a dash-dot line. The
            ' same pattern marks the DBG4, DPdesloG4 and DPG4 reference circles, each in its own
            ' colour, and all three reuse myRectangle_i_CRE.
            drawPen12_CRE.DashStyle = DashStyle.Dash
            drawPen12_CRE.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr4.DrawArc(drawPen12_CRE, myRectangle_i_CRE, 0, 360)
        End If

        If Preview_CRE.DPcorrigc_CRE.Checked Then
            Dim myRectangle_deslocc_CRE As Rectangle
            myRectangle_i_CRE.X = (-(DPdesloG4 / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
            myRectangle_i_CRE.Y = (-(DPdesloG4 / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
            myRectangle_i_CRE.Width = (DPdesloG4) * escformdes_CRE
            myRectangle_i_CRE.Height = (DPdesloG4) * escformdes_CRE
            drawPen11_CRE.DashStyle = DashStyle.Dash
            drawPen11_CRE.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr4.DrawArc(drawPen11_CRE, myRectangle_i_CRE, 0, 360)
        End If

        If Preview_CRE.DPcalcc_CRE.Checked Then
            Dim myRectangle_deslocc_CRE As Rectangle
            myRectangle_i_CRE.X = (-(DPG4 / 2) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
            myRectangle_i_CRE.Y = (-(DPG4 / 2) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
            myRectangle_i_CRE.Width = (DPG4) * escformdes_CRE
            myRectangle_i_CRE.Height = (DPG4) * escformdes_CRE
            drawPen10_CRE.DashStyle = DashStyle.Dash
            drawPen10_CRE.DashPattern = New Single() {20, 7, 3, 7}
            myGraphicsr4.DrawArc(drawPen10_CRE, myRectangle_i_CRE, 0, 360)
        End If

        ' Places the sampled half-profile at each of ZG4 angular positions. angrot steps by
        ' −360/ZG4 per j plus deslangprev_CRE, with 180 more for RODAG4 = 2; ZG4 = 20 gives −18°,
        ' −36°, …, −360°.
        For j_CRE As Integer = 1 To ZG4

            ' transp6cre holds the current position, so the joining segment below uses the same
            ' angle as the profile.
            transp6cre = j_CRE

            For i_CRE As Integer = 1 To transp7cre

                transp9cre = i_CRE
                ' Gira_pontos_1 works through globals: x1a0, y1a0 and angrot are set before the
                ' call and the result is read from x1af and y1af afterwards, so the order of these
                ' assignments matters.
                x1a0 = XF1escalaPRE_CRE(i_CRE)
                y1a0 = YF1escalaPRE_CRE(i_CRE)

                If RODAG4 = 1 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 0
                If RODAG4 = 2 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 180

                Gira_pontos_1()

                X1C_CRE(i_CRE) = x1af
                Y1C_CRE(i_CRE) = y1af

                Xponto_new_CRE(i_CRE) = X1C_CRE(i_CRE)
                Yponto_new_CRE(i_CRE) = Y1C_CRE(i_CRE)

                ' Gira_pontos_1_ANI is called with angle 0 and its output is read from
                ' XaposROT/YaposROT; these values, not the turned ones, go into the segment list
                ' for the animation.
                Gira_pontos_1_ANI(XF1escalaPRE_CRE(i_CRE), YF1escalaPRE_CRE(i_CRE), 0)

                XF1escalaANI_CRE(i_CRE) = XaposROT
                YF1escalaANI_CRE(i_CRE) = YaposROT

                ' Only the first position records segments: each XI/YI pair is a segment start and
                ' XF/YF its end, and transp28cre counts the entries.
                If j_CRE = 1 Then

                    If i_CRE = 1 Then

                        XIMatriztotal_CRE(i_CRE) = XF1escalaANI_CRE(i_CRE - 1)
                        YIMatriztotal_CRE(i_CRE) = YF1escalaANI_CRE(i_CRE - 1)
                        XFMatriztotal_CRE(i_CRE) = XF1escalaANI_CRE(i_CRE)
                        YFMatriztotal_CRE(i_CRE) = YF1escalaANI_CRE(i_CRE)
                        transp28cre = i_CRE

                    End If

                End If

                ' From the second point on, the segment from point i−1 to i is drawn, then drawn
                ' again with Y negated to mirror it across the X axis, giving the opposite flank.
                If i_CRE >= 2 Then

                    myGraphicsr4.DrawLine(drawPen2_CRE, Xponto_new_CRE(i_CRE - 1) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, Yponto_new_CRE(i_CRE - 1) + centroformypr_CRE + DYform_CRE, Xponto_new_CRE(i_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, Yponto_new_CRE(i_CRE) + centroformypr_CRE + DYform_CRE)

                    If j_CRE = 1 Then

                        XIMatriztotal_CRE(i_CRE) = XF1escalaANI_CRE(i_CRE - 1)
                        YIMatriztotal_CRE(i_CRE) = YF1escalaANI_CRE(i_CRE - 1)
                        XFMatriztotal_CRE(i_CRE) = XF1escalaANI_CRE(i_CRE)
                        YFMatriztotal_CRE(i_CRE) = YF1escalaANI_CRE(i_CRE)
                        transp28cre = i_CRE

                    End If

                    myGraphicsr4.DrawLine(drawPen2_CRE, Xponto_new_CRE(i_CRE - 1) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Yponto_new_CRE(i_CRE - 1) + centroformypr_CRE + DYform_CRE, Xponto_new_CRE(i_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Yponto_new_CRE(i_CRE) + centroformypr_CRE + DYform_CRE)
                End If

            Next

            ' Straight joining segment, used when DIG4 < DBG4 and CheckBox7_CRE is unticked; in
            ' that case sampling passed below DBG4, so transp11cre–transp14cre hold points from
            ' this run.
            If DIG4 < DBG4 Then

                If Not Preview_CRE.CheckBox7_CRE.Checked Then

                    x1a0 = transp11cre
                    y1a0 = transp12cre
                    ' Both ends are turned with the same angle as the profile just drawn, since
                    ' transp6cre equals j_CRE here.
                    If RODAG4 = 1 Then angrot = ((-360 / ZG4) * transp6cre) + deslangprev_CRE + 0
                    If RODAG4 = 2 Then angrot = ((-360 / ZG4) * transp6cre) + deslangprev_CRE + 180

                    Gira_pontos_1()
                    transp15cre = x1af
                    transp16cre = y1af
                    Gira_pontos_1_ANI(transp11cre, transp12cre, 0)
                    ' For the first position the start and end points, evaluated at angle 0, are
                    ' appended; the counter advances after each one, so it grows by two.
                    If j_CRE = 1 Then
                        XIMatriztotal_CRE(transp28cre + 1) = XaposROT
                        YIMatriztotal_CRE(transp28cre + 1) = YaposROT
                        transp28cre = transp28cre + 1
                    End If

                    x1a0 = transp13cre
                    y1a0 = transp14cre
                    If RODAG4 = 1 Then angrot = ((-360 / ZG4) * transp6cre) + deslangprev_CRE + 0
                    If RODAG4 = 2 Then angrot = ((-360 / ZG4) * transp6cre) + deslangprev_CRE + 180
                    Gira_pontos_1()
                    transp17cre = x1af
                    transp18cre = y1af
                    Gira_pontos_1_ANI(transp13cre, transp14cre, 0)
                    If j_CRE = 1 Then
                        XFMatriztotal_CRE(transp28cre + 1) = XaposROT
                        YFMatriztotal_CRE(transp28cre + 1) = YaposROT
                        transp28cre = transp28cre + 1
                    End If

                    ' Draws the joining segment and its mirror across the X axis with
                    ' drawPen1_ANT_CRE.
                    myGraphicsr4.DrawLine(drawPen1_ANT_CRE, transp15cre + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, transp16cre + centroformypr_CRE + DYform_CRE, transp17cre + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, transp18cre + centroformypr_CRE + DYform_CRE)
                    myGraphicsr4.DrawLine(drawPen1_ANT_CRE, transp15cre + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * transp16cre + centroformypr_CRE + DYform_CRE, transp17cre + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * transp18cre + centroformypr_CRE + DYform_CRE)

                End If
            End If

        Next j_CRE

        ' The CheckBox7_CRE closing section is skipped when RODAG4 = 1 together with PreviewGeral
        ' = 3.
        If Not (RODAG4 = 1 And PreviewGeral = 3) Then

            '***************  Inicia condicional faca dentada

            If Preview_CRE.CheckBox7_CRE.Checked Then
                ' Three cases. Sampling reached DBG4 and (DBG4 − DIG4)/2 exceeds RPG4: a computed
                ' 30-point curve. Sampling reached DBG4 with a smaller gap, or never reached it:
                ' arcs of radius RPG4 placed at each position.
                If transp_CRE = 1 Then

                    If ((DBG4 - DIG4) / 2) > RPG4 Then


                        Dim ZG3_CRE As Double = ZG4
                        Dim DPG3_CRE As Double = DPG4
                        Dim DIG3_CRE As Double = DIG4
                        Dim DBG3_CRE As Double = DBG4
                        Dim ALFAG3_CRE As Double = ALFARADG4 * 180 / Math.PI
                        Dim SSoG3_CRE As Double = SSoG4
                        Dim RPG3_CRE As Double = RPG4

                        ' CheckBox6_CRE thins this curve by FE1G4, matching the FE1G4/2 taken off
                        ' each half-profile.
                        If Preview_CRE.CheckBox6_CRE.Checked Then
                            If RODAG4 = 1 Then SSoG3_CRE = SSoG3_CRE - FE1G4
                            If RODAG4 = 2 Then SSoG3_CRE = SSoG3_CRE - FE1G4
                        End If

                        Dim XPPoint_CRE(30), Ppoint_CRE(30), ineq_CRE(30), involEY_CRE(30) As Double

                        Dim DIAM_CRE(30) As Double

                        Dim ANG2fini_CRE, ang1fini_CRE As Double

                        Dim strpontosMD_CRE As String = ""

                        ' The curve runs from radius DBG4/2 down to DIG4/2 + RPG4 in 30 equal
                        ' steps; DBG4 = 46, DIG4 = 40 and RPG4 = 2 give 23 down to 22, with a step
                        ' of 1/30.
                        DIAM_CRE(1) = DBG3_CRE / 2
                        DIAM_CRE(30) = (DIG3_CRE / 2) + RPG3_CRE

                        Dim incr_CRE = (DIAM_CRE(1) - DIAM_CRE(30)) / 30

                        ' Sampling starts one step inside DBG4/2, so the first curve point lies
                        ' just inside that radius.
                        Dim DIAMINC_CRE As Double = DIAM_CRE(1) - incr_CRE

                        Dim intervdiam_CRE As Double = (Math.Log((DIAM_CRE(1) - DIAM_CRE(30)) + 1)) / 29

                        For i_CRE = 1 To 30

                            ' Keeps DIAMINC_CRE from falling below DIAM_CRE(30) through rounding,
                            ' so the Acos argument and the square root below stay in range.
                            If DIAMINC_CRE < DIAM_CRE(30) Then
                                DIAMINC_CRE = DIAM_CRE(30)
                            End If

                            ' folga_CRE makes DPG3/2 − folga equal DIG3/2 + RPG3, which is
                            ' DIAM_CRE(30), so ang1 is acos(DIAM(30)/DIAMINC) and falls to 0 at
                            ' the last point.
                            Dim folga_CRE As Double = (DPG3_CRE / 2) - (DIG3_CRE / 2) - RPG3_CRE

                            Dim ang1_CRE As Double = Math.Acos((DPG3_CRE / 2 - folga_CRE) / DIAMINC_CRE)

                            Dim involx_CRE As Double = ((folga_CRE * Math.Tan(ang1_CRE) / (DPG3_CRE / 2)) - Math.Tan(ang1_CRE)) + ang1_CRE

                            ' Hip_CRE is sqrt(DIAMINC² − DIAM(30)²); when it reaches 0 at the last
                            ' point, Double division in ANG2_CRE yields an infinity and Atan
                            ' returns ±π/2.
                            Dim Hip_CRE As Double = Math.Sqrt((DIAMINC_CRE ^ 2) - ((DPG3_CRE / 2 - folga_CRE) ^ 2))

                            Dim ANG2_CRE As Double = Math.Atan((DPG3_CRE / 2 - folga_CRE - ((DIAMINC_CRE ^ 2) / (DPG3_CRE / 2))) / Hip_CRE)

                            ' P1_CRE follows the law-of-cosines form sqrt(D² + R² −
                            ' 2·D·R·sin(ANG2)) with D = DIAMINC and R = RPG3.
                            Dim P1_CRE As Double = Math.Sqrt(DIAMINC_CRE ^ 2 + RPG3_CRE * (RPG3_CRE - 2 * DIAMINC_CRE * Math.Sin(ANG2_CRE)))

                            Dim involYfaca_CRE As Double = Math.Atan(Math.Cos(ANG2_CRE) / ((DIAMINC_CRE / RPG3_CRE) - Math.Sin(ANG2_CRE))) + involx_CRE

                            ' ang1fini_CRE and ANG2fini_CRE do not depend on i; ANG2final_CRE
                            ' converts to degrees and straight back, so it stays in radians.
                            ang1fini_CRE = ((DPG3_CRE * Math.PI / ZG3_CRE) - SSoG3_CRE)

                            ANG2fini_CRE = ang1fini_CRE / 2 - (((DPG3_CRE / 2) - (DIG3_CRE / 2)) * Math.Tan(ALFAG3_CRE * Math.PI / 180)) - Math.Tan((Math.PI / 4) - (((Math.PI / 2) * Math.Tan(ALFAG3_CRE * Math.PI / 180)) / Math.PI)) * RPG3_CRE

                            Dim ANG2final_CRE As Double = ((180 / Math.PI) * ((Math.PI / ZG3_CRE) - (ANG2fini_CRE / (DPG3_CRE / 2)) - involYfaca_CRE)) * Math.PI / 180

                            ' Polar to Cartesian at radius P1_CRE and angle ANG2final_CRE, with Y
                            ' divided by cos(AHRADG4) as for the profile points, then scaled to
                            ' pixels.
                            Ppoint_CRE(i_CRE) = P1_CRE * Math.Sin(ANG2final_CRE) / Math.Cos(AHRADG4) * escformdes_CRE
                            XPPoint_CRE(i_CRE) = P1_CRE * Math.Cos(ANG2final_CRE) * escformdes_CRE

                            strpontosMD_CRE = strpontosMD_CRE & XPPoint_CRE(i_CRE) & "," & Ppoint_CRE(i_CRE) & Environment.NewLine

                            If i_CRE = 1 Then
                                transp15cre = transp11cre
                                transp16cre = -1 * transp12cre
                            Else
                                transp15cre = XPPoint_CRE(i_CRE - 1)
                                transp16cre = -1 * Ppoint_CRE(i_CRE - 1)
                            End If
                            transp17cre = XPPoint_CRE(i_CRE)
                            transp18cre = -1 * Ppoint_CRE(i_CRE)

                            ' X1troc_CRE slots 2..31 get the curve points with the Y sign
                            ' restored; slot 1 gets the last profile point after the loop, so the
                            ' curve starts where the profile ended.
                            X1troc_CRE(i_CRE + 1) = transp17cre
                            Y1troc_CRE(i_CRE + 1) = -1 * transp18cre

                            DIAMINC_CRE = DIAMINC_CRE - incr_CRE

                        Next

                        X1troc_CRE(1) = transp11cre
                        Y1troc_CRE(1) = transp12cre

                        Dim strpontosMD2_CRE As String = " "

                        ' Runs ZG4 + 1 positions; the last angle, −360·(ZG4+1)/ZG4, equals the
                        ' first modulo 360, so the first position is drawn twice.
                        For j_CRE As Integer = 1 To ZG4 + 1

                            ' Each of the 31 points is turned into slots 51–81 and its Y-negated
                            ' mirror into slots 101–131; the offsets leave the source points in
                            ' slots 1–31 untouched for the next position.
                            For i_CRE = 1 To 31

                                x1a0 = X1troc_CRE(i_CRE)
                                y1a0 = 1 * Y1troc_CRE(i_CRE)

                                If RODAG4 = 1 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 0
                                If RODAG4 = 2 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 180

                                Gira_pontos_1()
                                X1troc_CRE(50 + i_CRE) = x1af
                                Y1troc_CRE(50 + i_CRE) = y1af

                                Gira_pontos_1_ANI(X1troc_CRE(i_CRE), 1 * Y1troc_CRE(i_CRE), 0)

                                ' For the first position the 31 points, evaluated at angle 0, are
                                ' recorded as segment ends after the current transp28cre.
                                If j_CRE = 1 Then
                                    XFMatriztotal_CRE(transp28cre + i_CRE) = XaposROT
                                    YFMatriztotal_CRE(transp28cre + i_CRE) = YaposROT
                                End If

                                x1a0 = 1 * X1troc_CRE(i_CRE)
                                y1a0 = -1 * Y1troc_CRE(i_CRE)

                                If RODAG4 = 1 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 0
                                If RODAG4 = 2 Then angrot = ((-360 / ZG4) * j_CRE) + deslangprev_CRE + 180

                                Gira_pontos_1()
                                X1troc_CRE(100 + i_CRE) = x1af
                                Y1troc_CRE(100 + i_CRE) = y1af

                                strpontosMD2_CRE = strpontosMD2_CRE & "ponto: " & i_CRE & " x50 = " & X1troc_CRE(50 + i_CRE) & " , y50 = " & Y1troc_CRE(50 + i_CRE) & " x100 = " & X1troc_CRE(100 + i_CRE) & " , y100 = " & Y1troc_CRE(100 + i_CRE) & Environment.NewLine

                            Next

                            strpontosMD2_CRE = " "

                            For i_CRE = 1 To 30

                                ' Each segment start is copied from the previous end, chaining the
                                ' 30 curve segments; the first start reuses the end recorded at
                                ' index transp28cre.
                                If j_CRE = 1 Then
                                    XIMatriztotal_CRE(transp28cre + i_CRE) = XFMatriztotal_CRE(transp28cre + i_CRE - 1)
                                    YIMatriztotal_CRE(transp28cre + i_CRE) = YFMatriztotal_CRE(transp28cre + i_CRE - 1)
                                End If
                                ' Both turned chains are drawn with Y negated at draw time,
                                ' whereas the flank loop draws each segment with both signs.
                                myGraphicsr4.DrawLine(drawPen1_CRE, X1troc_CRE(50 + i_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Y1troc_CRE(50 + i_CRE) + centroformypr_CRE + DYform_CRE, X1troc_CRE(50 + i_CRE + 1) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Y1troc_CRE(50 + i_CRE + 1) + centroformypr_CRE + DYform_CRE)
                                myGraphicsr4.DrawLine(drawPen1_CRE, X1troc_CRE(100 + i_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Y1troc_CRE(100 + i_CRE) + centroformypr_CRE + DYform_CRE, X1troc_CRE(100 + i_CRE + 1) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, -1 * Y1troc_CRE(100 + i_CRE + 1) + centroformypr_CRE + DYform_CRE)
                            Next

                        Next
                        ' Moves the counter past the 30 recorded curve segments.
                        transp28cre = transp28cre + 30
                    Else


                        ' Arc case: a circle of radius RPG4 whose centre (deltaX, deltaY) comes
                        ' from DIAfaca = DIG4/2 + RPG4 and DBG4/2; the square root needs DIAfaca ≥
                        ' DBG4/2.
                        Dim Dista_CRE, Hip_CRE, angflecha_CRE, ANGCIRint_CRE, LADfint_CRE As Double
                        Dim deltaX_CRE, deltaY_CRE As Single
                        Dim DIAfaca_CRE As Double = (DIG4 / 2) + RPG4

                        Dista_CRE = Math.Sqrt((DIAfaca_CRE ^ 2) - ((DBG4 / 2) ^ 2))
                        Hip_CRE = Dista_CRE - RPG4
                        angflecha_CRE = Math.Atan(Hip_CRE / (DBG4 / 2))
                        LADfint_CRE = Math.Sqrt((Hip_CRE ^ 2) + ((DBG4 / 2) ^ 2))
                        ' LADfint is at least DBG4/2, so ANGCIRint ≥ DBG4 and QINT stays within
                        ' the Acos range.
                        ANGCIRint_CRE = LADfint_CRE * 2
                        Dim QINT_CRE As Double = DBG4 / ANGCIRint_CRE
                        Dim EYint_CRE As Double = Math.Acos(QINT_CRE)
                        Dim involYint_CRE As Double = Math.Tan(EYint_CRE) - EYint_CRE
                        Dim AY5_CRE As Double = Math.Atan((Math.Tan(AHRADG4)) * (ANGCIRint_CRE / DPG4))
                        Dim invoFE_CRE As Double = Math.Tan(AY5_CRE) - AY5_CRE
                        ' Same point formula as the sampling loop, evaluated at diameter
                        ' ANGCIRint_CRE, with the CheckBox6_CRE thinning applied afterwards.
                        Dim TetYFE_CRE As Double = ((Math.PI + 4 * XG4 * (Math.Tan(ALFARADG4))) / (2 * ZG4)) + (EVOAPFG4) - involYint_CRE
                        Dim phiint_CRE As Double = ANGCIRint_CRE * ((((Math.Sin(TetYFE_CRE * (Math.Cos(AY5_CRE)) ^ 3)) / ((Math.Cos(AY5_CRE)) ^ 2)) / 2) / Math.Cos(AHRADG4))
                        Dim rhoint_CRE As Double = ANGCIRint_CRE * (Math.Cos(TetYFE_CRE) / 2)

                        If Preview_CRE.CheckBox6_CRE.Checked Then
                            If RODAG4 = 1 Then phiint_CRE = phiint_CRE - FE1G4 / 2
                            If RODAG4 = 2 Then phiint_CRE = phiint_CRE - FE1G4 / 2
                        End If

                        Dim angmenorint_CRE As Double = Math.Atan(rhoint_CRE / phiint_CRE)

                        ' Arc centre: the profile point moved by RPG4 along the direction set by
                        ' angflecha − TetYFE.
                        deltaX_CRE = (RPG4 * Math.Sin(angflecha_CRE - TetYFE_CRE)) + rhoint_CRE
                        deltaY_CRE = (RPG4 * Math.Cos(angflecha_CRE - TetYFE_CRE)) + phiint_CRE

                        Dim tetradiano_CRE As Single
                        Dim tetgrausfaca_CRE As Single
                        Dim tetrad2_CRE As Single
                        Dim tetgraus2_CRE As Single

                        ' Arc start and sweep in degrees: the start is 180° + TetYFE, the sweep
                        ' 90° − 2·TetYFE, and the mirrored arc starts at 90° + TetYFE; RODAG4 = 2
                        ' adds 180°. TetYFE = 0.05 rad (2.86°) gives a sweep of about 84.3°.
                        If RODAG4 = 2 Then
                            tetradiano_CRE = ((180 + (TetYFE_CRE * 180 / Math.PI)) + 180)
                            tetgrausfaca_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            tetrad2_CRE = 90 + (TetYFE_CRE * 180 / Math.PI) + 180
                            tetgraus2_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                        Else
                            tetradiano_CRE = (180 + (TetYFE_CRE * 180 / Math.PI))
                            tetgrausfaca_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            tetrad2_CRE = 90 + (TetYFE_CRE * 180 / Math.PI)
                            tetgraus2_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                        End If

                        Dim myRectangle2_CRE As Rectangle
                        myRectangle2_CRE = New Rectangle()

                        ' Bounding square of the arc circle: side 2·RPG4 at scale, with its
                        ' top-left corner at the centre minus RPG4.
                        myRectangle2_CRE.X = ((deltaX_CRE - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                        myRectangle2_CRE.Y = ((deltaY_CRE - RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                        myRectangle2_CRE.Width = 2 * (RPG4) * escformdes_CRE
                        myRectangle2_CRE.Height = 2 * (RPG4) * escformdes_CRE

                        Dim myRectangle3_CRE As Rectangle
                        myRectangle3_CRE = New Rectangle()
                        myRectangle3_CRE.X = ((deltaX_CRE - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                        ' Mirror: the centre's Y is negated, so the square's top edge becomes
                        ' −(deltaY + RPG4).
                        myRectangle3_CRE.Y = -((deltaY_CRE + RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                        myRectangle3_CRE.Width = 2 * (RPG4) * escformdes_CRE
                        myRectangle3_CRE.Height = 2 * (RPG4) * escformdes_CRE

                        myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle2_CRE, tetradiano_CRE, tetgrausfaca_CRE)
                        myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle3_CRE, tetrad2_CRE, tetgraus2_CRE)

                        'Objeto Retangulo de 4 lados (x,y,largura,altura)
                        'Objeto Circulo/elipse dentro do retangulo
                        Dim myRectangle4_CRE As Rectangle
                        myRectangle4_CRE = New Rectangle()
                        Dim myRectangle5_CRE As Rectangle
                        myRectangle5_CRE = New Rectangle()
                        ' Copies the arc to each position with angrot = +360/ZG4·j, and advances
                        ' the arc start by the same amount so the arc keeps its orientation
                        ' relative to its turned centre.
                        For j_CRE As Integer = 1 To ZG4
                            x1a0 = deltaX_CRE
                            y1a0 = deltaY_CRE
                            If RODAG4 = 1 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE
                            If RODAG4 = 2 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE + 180
                            Gira_pontos_1()
                            myRectangle4_CRE.X = ((x1af - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                            myRectangle4_CRE.Y = ((y1af - RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                            myRectangle4_CRE.Width = 2 * (RPG4) * escformdes_CRE
                            myRectangle4_CRE.Height = 2 * (RPG4) * escformdes_CRE
                            If RODAG4 = 2 Then
                                tetradiano_CRE = ((180 + (TetYFE_CRE * 180 / Math.PI)) + ((360 / ZG4) * j_CRE + deslangprev_CRE)) + 180
                                tetgrausfaca_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            Else
                                tetradiano_CRE = ((180 + (TetYFE_CRE * 180 / Math.PI)) + ((360 / ZG4) * j_CRE + deslangprev_CRE))
                                tetgrausfaca_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            End If
                            myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle4_CRE, tetradiano_CRE, tetgrausfaca_CRE)
                        Next
                        ' For the mirrored arc the centre is mirrored after turning, which
                        ' reverses the angular direction, so the turn is subtracted from the start
                        ' angle.
                        For j_CRE As Integer = 1 To ZG4
                            x1a0 = deltaX_CRE
                            y1a0 = deltaY_CRE
                            If RODAG4 = 1 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE
                            If RODAG4 = 2 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE + 180
                            Gira_pontos_1()
                            myRectangle5_CRE.X = ((x1af - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                            myRectangle5_CRE.Y = -((y1af + RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                            myRectangle5_CRE.Width = 2 * (RPG4) * escformdes_CRE
                            myRectangle5_CRE.Height = 2 * (RPG4) * escformdes_CRE
                            If RODAG4 = 2 Then
                                tetrad2_CRE = ((90 + (TetYFE_CRE * 180 / Math.PI)) - ((360 / ZG4) * j_CRE + deslangprev_CRE)) + 180
                                tetgraus2_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            Else
                                tetrad2_CRE = ((90 + (TetYFE_CRE * 180 / Math.PI)) - ((360 / ZG4) * j_CRE + deslangprev_CRE))
                                tetgraus2_CRE = 90 - (TetYFE_CRE * 2 * 180 / Math.PI)
                            End If
                            myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle5_CRE, tetrad2_CRE, tetgraus2_CRE)
                        Next

                    End If

                Else

                    '********** daqui

                    Dim Dista1_CRE, Hip1_CRE, angflecha1_CRE, ANGCIRint1_CRE, LADfint1_CRE As Double
                    ' Same arc construction for the case where sampling never reached DBG4; only
                    ' the ZG4 turned copies are drawn, not the unturned pair.
                    Dim deltaX1_CRE, deltaY1_CRE As Single
                    Dim DIAfaca1_CRE As Double = (DIG4 / 2) + RPG4
                    Dista1_CRE = Math.Sqrt((DIAfaca1_CRE ^ 2) - ((DBG4 / 2) ^ 2))
                    Hip1_CRE = Dista1_CRE - RPG4
                    angflecha1_CRE = Math.Atan(Hip1_CRE / (DBG4 / 2))
                    LADfint1_CRE = Math.Sqrt((Hip1_CRE ^ 2) + ((DBG4 / 2) ^ 2))
                    ANGCIRint1_CRE = LADfint1_CRE * 2
                    Dim QINT1_CRE As Double = DBG4 / ANGCIRint1_CRE
                    Dim EYint1_CRE As Double = Math.Acos(QINT1_CRE)
                    Dim involYint1_CRE As Double = Math.Tan(EYint1_CRE) - EYint1_CRE
                    Dim AY5_1_CRE As Double = Math.Atan((Math.Tan(AHRADG4)) * (ANGCIRint1_CRE / DPG4))
                    Dim invoFE1_CRE As Double = Math.Tan(AY5_1_CRE) - AY5_1_CRE
                    Dim TetYFE1_CRE As Double = ((Math.PI + 4 * XG4 * (Math.Tan(ALFARADG4))) / (2 * ZG4)) + (EVOAPFG4) - involYint1_CRE
                    Dim PONTO1_CRE As Double = ANGCIRint1_CRE * ((((Math.Sin(TetYFE1_CRE * (Math.Cos(AY5_1_CRE)) ^ 3)) / ((Math.Cos(AY5_1_CRE)) ^ 2)) / 2) / Math.Cos(AHRADG4))
                    Dim DIA1_CRE As Double = ANGCIRint1_CRE * (Math.Cos(TetYFE1_CRE) / 2)

                    If Preview_CRE.CheckBox6_CRE.Checked Then
                        If RODAG4 = 1 Then PONTO1_CRE = PONTO1_CRE - FE1G4 / 2
                        If RODAG4 = 2 Then PONTO1_CRE = PONTO1_CRE - FE1G4 / 2
                    End If

                    Dim angmenorint1_CRE As Double = Math.Atan(DIA1_CRE / PONTO1_CRE)
                    deltaX1_CRE = (RPG4 * Math.Sin(angflecha1_CRE - TetYFE1_CRE)) + DIA1_CRE
                    deltaY1_CRE = (RPG4 * Math.Cos(angflecha1_CRE - TetYFE1_CRE)) + PONTO1_CRE

                    Dim tetgrausfaca1_CRE As Single
                    Dim tetgraus21_CRE As Single

                    If RODAG4 = 2 Then
                        Dim tetradiano1_CRE As Single = ((180 + (TetYFE1_CRE * 180 / Math.PI)) + 180)
                        tetgrausfaca1_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                        Dim tetrad21_CRE As Single = 90 + (TetYFE1_CRE * 180 / Math.PI) + 180
                        tetgraus21_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                    Else
                        Dim tetradiano1_CRE As Single = (180 + (TetYFE1_CRE * 180 / Math.PI))
                        tetgrausfaca1_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                        Dim tetrad21_CRE As Single = 90 + (TetYFE1_CRE * 180 / Math.PI)
                        tetgraus21_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                    End If

                    Dim myRectangle2_1_CRE As Rectangle
                    myRectangle2_1_CRE = New Rectangle()
                    myRectangle2_1_CRE.X = ((deltaX1_CRE - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                    myRectangle2_1_CRE.Y = ((deltaY1_CRE - RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                    myRectangle2_1_CRE.Width = 2 * (RPG4) * escformdes_CRE
                    myRectangle2_1_CRE.Height = 2 * (RPG4) * escformdes_CRE

                    Dim myRectangle3_1_CRE As Rectangle
                    myRectangle3_1_CRE = New Rectangle()
                    myRectangle3_1_CRE.X = ((deltaX1_CRE - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                    myRectangle3_1_CRE.Y = -((deltaY1_CRE + RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                    myRectangle3_1_CRE.Width = 2 * (RPG4) * escformdes_CRE
                    myRectangle3_1_CRE.Height = 2 * (RPG4) * escformdes_CRE

                    Dim myRectangle4_1_CRE As Rectangle
                    myRectangle4_1_CRE = New Rectangle()

                    Dim myRectangle5_1_CRE As Rectangle
                    myRectangle5_1_CRE = New Rectangle()

                    Dim tetg1_CRE As Single
                    Dim tetgr1_CRE As Single

                    For j_CRE As Integer = 1 To ZG4

                        x1a0 = deltaX1_CRE
                        y1a0 = deltaY1_CRE

                        If RODAG4 = 1 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE

                        If RODAG4 = 2 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE + 180

                        Gira_pontos_1()

                        myRectangle4_1_CRE.X = ((x1af - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                        myRectangle4_1_CRE.Y = ((y1af - RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                        myRectangle4_1_CRE.Width = 2 * (RPG4) * escformdes_CRE
                        myRectangle4_1_CRE.Height = 2 * (RPG4) * escformdes_CRE

                        If RODAG4 = 2 Then
                            tetg1_CRE = ((180 + (TetYFE1_CRE * 180 / Math.PI)) + ((360 / ZG4) * j_CRE + deslangprev_CRE)) + 180
                            tetgr1_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                        Else
                            tetg1_CRE = ((180 + (TetYFE1_CRE * 180 / Math.PI)) + ((360 / ZG4) * j_CRE + deslangprev_CRE))
                            tetgr1_CRE = 90 - (TetYFE1_CRE * 2 * 180 / Math.PI)
                        End If

                        myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle4_1_CRE, tetg1_CRE, tetgr1_CRE)

                    Next

                    Dim VARINT1_CRE, VARINT2_CRE As Single

                    For j_CRE As Integer = 1 To ZG4
                        x1a0 = deltaX1_CRE
                        y1a0 = deltaY1_CRE
                        If RODAG4 = 1 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE
                        If RODAG4 = 2 Then angrot = ((360 / ZG4) * j_CRE) + deslangprev_CRE + 180
                        Gira_pontos_1()
                        myRectangle5_1_CRE.X = ((x1af - RPG4) * escformdes_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho
                        myRectangle5_1_CRE.Y = -((y1af + RPG4) * escformdes_CRE) + centroformypr_CRE + DYform_CRE
                        myRectangle5_1_CRE.Width = 2 * (RPG4) * escformdes_CRE
                        myRectangle5_1_CRE.Height = 2 * (RPG4) * escformdes_CRE
                        If RODAG4 = 2 Then
                            VARINT1_CRE = ((90 + (TetYFE1_CRE * 180 / Math.PI)) - ((360 / ZG4) * j_CRE + deslangprev_CRE)) + 180
                            VARINT2_CRE = (90 - (TetYFE1_CRE * 2 * 180 / Math.PI))
                        Else
                            VARINT1_CRE = ((90 + (TetYFE1_CRE * 180 / Math.PI)) - ((360 / ZG4) * j_CRE + deslangprev_CRE))
                            VARINT2_CRE = (90 - (TetYFE1_CRE * 2 * 180 / Math.PI))
                        End If
                        myGraphicsr4.DrawArc(drawPen1_CRE, myRectangle5_1_CRE, VARINT1_CRE, VARINT2_CRE)

                    Next

                End If
            End If

        End If

        contag4 = 1

        ' The overlay is drawn only when Ang_animacao_CRE is nonzero; the For i_CRE = 1 To 1 loop
        ' runs once, so angANI2_CRE is always 0 inside it.
        If Ang_animacao_CRE <> 0 Then

            ' Keeps the image shown before this redraw, before it is replaced at the end.
            BitmapPREV_CRE = Preview_CRE.PictureBox2_CRE.Image

            For i_CRE = 1 To 1

                angANI2_CRE = (-360 / ZG4)


                ' Overlay angle: the RODAG4 = 1 drawing follows Ang_animacao_CRE, and the RODAG4 =
                ' 2 drawing turns the other way by Ang_animacao_CRE·Reltransz1z2_CRE with fixed
                ' offsets. Ang = 10, ratio 0.5, ZG4 = 20 and deslangprev 0 give −(5 − 18 + 180) =
                ' −167.
                If RODAG4 = 1 Then angANI_CRE = Ang_animacao_CRE + (deslangprev_CRE + 0)
                If RODAG4 = 2 Then angANI_CRE = -((Ang_animacao_CRE * Reltransz1z2_CRE) + ((-360 / ZG4) + (deslangprev_CRE)) + 180)

                angANI2_CRE = angANI2_CRE * (i_CRE - 1)

                ' Walks the recorded segments from index 2. Each is copied with Y negated into the
                ' *2 arrays as its mirrored flank, then both are turned and drawn. The Matriztotal
                ' entries are overwritten with the turned values, and the first-position passes
                ' above refill them on the next redraw.
                For j_CRE As Integer = 2 To transp28cre

                    XI2Matriztotal_CRE(j_CRE) = XIMatriztotal_CRE(j_CRE)
                    YI2Matriztotal_CRE(j_CRE) = -YIMatriztotal_CRE(j_CRE)
                    XF2Matriztotal_CRE(j_CRE) = XFMatriztotal_CRE(j_CRE)
                    YF2Matriztotal_CRE(j_CRE) = -YFMatriztotal_CRE(j_CRE)

                    Gira_pontos_1_ANI(XIMatriztotal_CRE(j_CRE), YIMatriztotal_CRE(j_CRE), angANI_CRE + angANI2_CRE)
                    XIMatriztotal_CRE(j_CRE) = XaposROT
                    YIMatriztotal_CRE(j_CRE) = YaposROT

                    Gira_pontos_1_ANI(XFMatriztotal_CRE(j_CRE), YFMatriztotal_CRE(j_CRE), angANI_CRE + angANI2_CRE)
                    XFMatriztotal_CRE(j_CRE) = XaposROT
                    YFMatriztotal_CRE(j_CRE) = YaposROT

                    myGraphicsr4.DrawLine(pen32_CRE, XIMatriztotal_CRE(j_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, YIMatriztotal_CRE(j_CRE) + centroformypr_CRE + DYform_CRE, XFMatriztotal_CRE(j_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, YFMatriztotal_CRE(j_CRE) + centroformypr_CRE + DYform_CRE)

                    Gira_pontos_1_ANI(XI2Matriztotal_CRE(j_CRE), YI2Matriztotal_CRE(j_CRE), angANI_CRE + angANI2_CRE)
                    XI2Matriztotal_CRE(j_CRE) = XaposROT
                    YI2Matriztotal_CRE(j_CRE) = YaposROT

                    Gira_pontos_1_ANI(XF2Matriztotal_CRE(j_CRE), YF2Matriztotal_CRE(j_CRE), angANI_CRE + angANI2_CRE)
                    XF2Matriztotal_CRE(j_CRE) = XaposROT
                    YF2Matriztotal_CRE(j_CRE) = YaposROT

                    myGraphicsr4.DrawLine(pen32_CRE, XI2Matriztotal_CRE(j_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, YI2Matriztotal_CRE(j_CRE) + centroformypr_CRE + DYform_CRE, XF2Matriztotal_CRE(j_CRE) + centroformxpr_CRE + DXform_CRE + desigualdentedesenho, YF2Matriztotal_CRE(j_CRE) + centroformypr_CRE + DYform_CRE)

                Next

                Dim RelativoTransz1z2_varant2_CRE As Single = Reltransz1z2_CRE

                ' Outer arcs are shifted by the same animation angles, using the start and sweep
                ' saved earlier; myRectangle_ANI1_CRE and myRectangle_ANI2_CRE are module-level
                ' and not assigned in this routine.
                myGraphicsr4.DrawArc(pen32_CRE, myRectangle_ANI1_CRE, anginiEXT1_CRE + Ang_animacao_CRE, angfiniEXT1_CRE)
                myGraphicsr4.DrawArc(pen32_CRE, myRectangle_ANI2_CRE, anginiEXT2_CRE - ((Ang_animacao_CRE * RelativoTransz1z2_varant2_CRE)), angfiniEXT2_CRE)

            Next

        End If

        ' Assigning the bitmap to the picture box shows everything drawn above.
        Preview_CRE.PictureBox2_CRE.Image = PrintImagem_CRE

        ' Every pen created here is disposed, including the replacements made in the selection
        ' blocks.
        For Each caneta_CRE As Pen In New Pen() {drawPenv_CRE, drawPen1_CRE, drawPen1_ANT_CRE, drawPen2_ANT_CRE, drawPen2_CRE, drawPen4_CRE, drawPen5_CRE, drawPen3_CRE, drawPen6_CRE, drawPen9_CRE, drawPen10_CRE, drawPen11_CRE, drawPen12_CRE, pen32_CRE, pen31_CRE}
            caneta_CRE.Dispose()
        Next

    End Sub
End Module
