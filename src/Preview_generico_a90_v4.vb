''' <summary>
''' Redraws a gear preview onto the shared bitmap PrintImagem and shows it in Preview.PictureBox2.
''' It builds one flank from the tip diameter inward in up to 100 radial steps, then rotates that
''' flank and its mirror image to every tooth position. It then adds tip arcs and reference circles,
''' and either a radial base line, a 30-point root curve or circular root fillets, and finally
''' overlays segments read from text files. Inputs come from module-level variables and Preview
''' controls, and the procedure exchanges data with Gira_pontos_1 only through shared variables: it
''' sets x1a0, y1a0 and angrot, calls it, and reads x1af and y1af. RODAG3 (1 or 2) picks which of
''' two meshing gears is drawn, which sets colours, phase, a 180° turn and a horizontal offset.
''' XF1escalaPRE, X1troc and the transp variables carry points from one stage to the next, so the
''' stages must run in the order written.
''' </summary>
Module Preview_generico_a90_v4
    Public Sub Redesenha_preview_generico_a90()

        ' A new Graphics is created over PrintImagem on each call and everything below draws on
        ' that bitmap; nothing is visible until the bitmap is assigned to the picture box at the
        ' end.
        myGraphicsr3 = Graphics.FromImage(PrintImagem)
        primeiraimg = 1

        Dim Canetag3 As New Pen(Color.Green, 1)

        ' Each of the switchable pens follows one rule: when its Preview checkbox is ticked it
        ' keeps a highlight colour at width 2, otherwise it becomes green for gear 1 or blue for
        ' gear 2 at width 1; with RODAG3 neither 1 nor 2 it keeps its constructor colour and
        ' width.
        Dim Canetag3vd As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            Canetag3vd.Color = Color.Red : Canetag3vd.Width = 2
        Else
            If RODAG3 = 1 Then
                Canetag3vd.Color = Color.Green : Canetag3vd.Width = 1
            End If
            If RODAG3 = 2 Then
                Canetag3vd.Color = Color.Blue : Canetag3vd.Width = 1
            End If
        End If

        ' Same CheckBox4 rule as Canetag3vd; this pen draws the tip arcs and the radial base
        ' lines, while Canetag3vd draws the root curves and fillets.
        Dim Canetag3vdexterno As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            Canetag3vdexterno.Color = Color.Red : Canetag3vdexterno.Width = 2
        Else
            If RODAG3 = 1 Then
                Canetag3vdexterno.Color = Color.Green : Canetag3vdexterno.Width = 1
            End If
            If RODAG3 = 2 Then
                Canetag3vdexterno.Color = Color.Blue : Canetag3vdexterno.Width = 1
            End If
        End If

        Dim Canetag3la As New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            Canetag3la.Color = Color.Orange : Canetag3la.Width = 2
        Else
            If RODAG3 = 1 Then
                Canetag3la.Color = Color.Green : Canetag3la.Width = 1
            End If
            If RODAG3 = 2 Then
                Canetag3la.Color = Color.Blue : Canetag3la.Width = 1
            End If
        End If

        Dim Canetag3lainterno As New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            Canetag3lainterno.Color = Color.Orange : Canetag3lainterno.Width = 2
        Else
            If RODAG3 = 1 Then
                Canetag3lainterno.Color = Color.Green : Canetag3lainterno.Width = 1
            End If
            If RODAG3 = 2 Then
                Canetag3lainterno.Color = Color.Blue : Canetag3lainterno.Width = 1
            End If
        End If

        ' CheckBox5 highlights the DIG3 circle drawn with this pen.
        Dim Canetag3ct As New Pen(Color.LightBlue, 2)
        If Preview.CheckBox5.Checked = True Then
            Canetag3ct.Color = Color.LightBlue : Canetag3ct.Width = 2
        Else
            If RODAG3 = 1 Then
                Canetag3ct.Color = Color.Green : Canetag3ct.Width = 1
            End If
            If RODAG3 = 2 Then
                Canetag3ct.Color = Color.Blue : Canetag3ct.Width = 1
            End If
        End If

        ' Draws the DBG3 circle when CheckBox9 is ticked.
        Dim Canetag3auxg3 As New Pen(Color.LightGreen, 1)

        Dim Canetag3center As New Pen(Color.Green, 1)
        If RODAG3 = 1 Then
            Canetag3center.Color = Color.Green : Canetag3center.Width = 1
        End If
        If RODAG3 = 2 Then
            Canetag3center.Color = Color.Blue : Canetag3center.Width = 1
        End If

        ' Black at width 1 for either gear; draws the optional extra circle typed in DiaQQc1 or
        ' DiaQQc2.
        Dim Canetag3eci As New Pen(Color.Black, 1)
        If RODAG3 = 1 Then
            Canetag3eci.Color = Color.Black : Canetag3eci.Width = 1
        End If
        If RODAG3 = 2 Then
            Canetag3eci.Color = Color.Black : Canetag3eci.Width = 1
        End If


        ' Draws the Matrix_SFCO.txt overlay.
        Dim Canetag3eca As New Pen(Color.Black, 1)


        ' Number of radial steps along the flank; the arrays below have indices 0 to 100, and
        ' index 100 is also reused for the root point.
        Dim cont3 As Integer
        cont3 = 100

        ' Placement and scale are read from Preview text boxes on every redraw; escformdes, the
        ' scale times the adjust factor, converts model units to pixels in every drawing call
        ' below.
        DXform = Preview.DXformc.Text
        DYform = Preview.DYformc.Text
        escform = Preview.escformc.Text
        FatorAjEsc = Preview.FatorAjEscc.Text

        escformdes = escform * FatorAjEsc


        ' Extra X shift in pixels; it stays 0 unless gear 2 is drawn in assembly view
        ' (Monta_CkBox8).
        Dim fatorA3 As Single

        ' Gear 1 phase: deslangprev is an angle in degrees added to every tooth rotation, and 180
        ' / ZG3 is half a tooth pitch, e.g. 9° for ZG3 = 20, which swaps whether a tooth or a gap
        ' sits on the horizontal axis.
        If RODAG3 = 1 Then

            fatorA3 = 0

            If Internayes = 1 Then
                deslangprev = 0
            Else
                deslangprev = 180 / (ZG3)
            End If

            ' With a file overlay enabled, the gap file (PrevInvoVao = 1) gets the half-pitch
            ' phase and the other file gets none, overriding the Internayes choice.
            If PrevInvoyn = 1 Then
                If PrevInvoVao = 1 Then
                    deslangprev = 180 / (ZG3)
                Else
                    deslangprev = 0
                End If
            End If

        End If

        ' Gear 2 in assembly view is shifted right by the centre distance ECReal in pixels, and
        ' its phase depends on ZG3 parity when Internayes = 2; outside assembly view an odd tooth
        ' count gets the half pitch instead.
        If RODAG3 = 2 Then
            If Preview.Monta_CkBox8.Checked = True Then
                fatorA3 = ECReal * escformdes
                If Internayes = 2 Then
                    ' Parity test: ZG3 = 21 gives 10.5 against Int 10, so an odd count takes phase
                    ' 0 here; ZG3 = 20 gives 10 = 10 and takes 180 / 20 = 9°.
                    If ZG3 / 2 <> Int(ZG3 / 2) Then
                        deslangprev = 0
                    Else
                        deslangprev = 180 / ZG3
                    End If
                Else
                    deslangprev = 180 / ZG3
                End If
            Else
                fatorA3 = 0
                If ZG3 / 2 <> Int(ZG3 / 2) Then
                    deslangprev = 180 / (ZG3)
                Else
                    deslangprev = 0
                End If
            End If
        End If

        If Preview.Monta_CkBox8.Checked = True Then

            If Preview.CheckBox2.Checked = True Then
                ' Centres the pair on x = 300: with ECReal = 60 and escformdes = 2, gear 1 sits at
                ' 300 − 60 = 240 and gear 2, shifted by fatorA3 = 120, at 360.
                centroformxpr = 300 - ECReal / 2 * escformdes
            End If
        End If

        ' Parallel flank arrays: raiodinamicoG3 holds the diameter at each step, the X and YT
        ' arrays hold model coordinates, and PG3X/PG3Y hold the same coordinates scaled to pixels.
        Dim raiodinamicoG3(cont3) As Single
        Dim raiodinamicoG3X(cont3) As Single
        Dim raiodinamicoG3Y(cont3) As Single
        Dim raiodinamicoG3YT(cont3) As Single
        Dim raiodinamicoTroc(cont3) As Single
        Dim raiodinamicoTroc1(cont3) As Single
        Dim ponto As Integer
        Dim transpic3 As Integer
        ponto = 0
        transpic3 = 0


        Dim angB3stg3YT(cont3) As Double
        Dim beta13g3, betarad13g3, solucao13g3, angB3stg3, anguloevoX As Double
        Dim alfarvd3G3, evoAlfarvd3g3, anguloevoXAP As Double
        Dim PG3X(cont3) As Single
        Dim PG3Y(cont3) As Single

        ' This first pass at index 0 uses the unwidened DEG3 only to get the tip point and its
        ' angle for the tip arcs; the flank itself is rebuilt from index 0 after the optional
        ' widening below.
        raiodinamicoG3(0) = DEG3
        ' DBG3 over the diameter is the cosine of the angle whose involute, tan(b) − b, is taken
        ' next; this needs a diameter of at least DBG3, otherwise Acos gets a ratio above 1 and
        ' returns NaN.
        solucao13g3 = DBG3 / raiodinamicoG3(0)
        betarad13g3 = Math.Acos(solucao13g3)
        angB3stg3 = Math.Tan(betarad13g3) - betarad13g3
        ' Scales tan(AHRADG3) by diameter over DPG3; with AHRADG3 = 0 it is 0, and every
        ' cos(alfarvd3G3) and cos(AHRADG3) factor below equals 1.
        alfarvd3G3 = (Math.Atan((Math.Tan(AHRADG3)) * (raiodinamicoG3(0) / DPG3)))
        evoAlfarvd3g3 = Math.Tan(alfarvd3G3) - alfarvd3G3

        ' Half-angle of the tooth at this diameter, in radians, in the form (π/2 + 2·XG3·tan
        ' α)/ZG3 + EVOAPFG3 − inv; since the involute grows with diameter, the angle shrinks
        ' toward the tip.
        anguloevoXAP = (Math.PI + 4 * XG3 * Math.Tan(ALFARADG3)) / (ZG3 * 2) + EVOAPFG3 - angB3stg3
        ' The diameter is halved to a radius here; with AHRADG3 = 0 this reduces to DEG3/2 ·
        ' sin(angle), the polar partner of X on the next line, DEG3/2 · cos(angle).
        raiodinamicoG3YT(0) = raiodinamicoG3(0) * ((Math.Sin(anguloevoXAP * (Math.Cos(alfarvd3G3)) ^ 3) / (Math.Cos(alfarvd3G3)) ^ 2) / 2) / (Math.Cos(AHRADG3))
        raiodinamicoG3X(0) = raiodinamicoG3(0) * Math.Cos(anguloevoXAP) / 2

        ' Tip half-angle that later sets the sweep of each tip arc; it is corrected just below for
        ' side clearance.
        ANG_DiaEXTrad = anguloevoXAP

        ' Side clearance moves the flank by half of FE1G3 or FE2 in Y; gear 1 with Internayes
        ' other than 1 moves it outward instead of inward.
        If Preview.CheckBox6.Checked = True Then ' folga lateral
            If RODAG3 = 1 Then
                If Internayes = 1 Then
                    raiodinamicoG3YT(0) = raiodinamicoG3YT(0) - FE1G3 / 2
                    ' The linear shift becomes an angle at the tip radius: FE1G3 = 0.2 with DEG3 =
                    ' 44 gives Asin(0.1 / 22) ≈ 0.0045 rad ≈ 0.26°.
                    ANG_DiaEXTrad = anguloevoXAP - Math.Asin(FE1G3 / 2 / (DEG3 / 2))
                Else
                    raiodinamicoG3YT(0) = raiodinamicoG3YT(0) + FE1G3 / 2
                    ANG_DiaEXTrad = anguloevoXAP + Math.Asin(FE1G3 / 2 / (DEG3 / 2))
                End If
            End If

            If RODAG3 = 2 Then
                raiodinamicoG3YT(0) = raiodinamicoG3YT(0) - FE2 / 2
                ANG_DiaEXTrad = anguloevoXAP - Math.Asin(FE2 / 2 / (DEG3 / 2))
            End If

        End If

        PG3X(0) = raiodinamicoG3X(0) * escformdes
        PG3Y(0) = raiodinamicoG3YT(0) * escformdes

        ' Tip point in pixels and tip half-angle in degrees are kept in module-level variables;
        ' ANG_DiaEXT also drives the tip arcs below.
        PX_DiaEXT = PG3X(0)
        PY_DiaEXT = PG3Y(0)

        ANG_DiaEXT = ANG_DiaEXTrad * 180 / Math.PI

        ' With Evoinfinta6 ticked the module-level DEG3 is widened by 2·MG3 so the flank is
        ' computed beyond the tip; the same amount is subtracted again before the tip circle is
        ' drawn, and without that restore DEG3 would grow on every redraw.
        If Preview.Evoinfinta6.Checked = False Then ' incrementando o xg3 estou aumentando tb o DEG3
            DEG3 = DEG3
        Else
            DEG3 = DEG3 + 2 * MG3
        End If

        raiodinamicoG3(0) = DEG3
        Dim dltain3 As Double
        ' Diameter step for 100 equal steps from the possibly widened tip down to DIG3: DEG3 = 44
        ' and DIG3 = 35 give 0.09 per step.
        dltain3 = (DEG3 - DIG3) / cont3


        ' Second pass at index 0 with the widened diameter gives the flank's start point;
        ' ANG_DiaEXT keeps the value from the first pass.
        solucao13g3 = DBG3 / raiodinamicoG3(0)
        betarad13g3 = Math.Acos(solucao13g3)
        angB3stg3 = Math.Tan(betarad13g3) - betarad13g3
        alfarvd3G3 = (Math.Atan((Math.Tan(AHRADG3)) * (raiodinamicoG3(0) / DPG3)))
        evoAlfarvd3g3 = Math.Tan(alfarvd3G3) - alfarvd3G3

        anguloevoXAP = (Math.PI + 4 * XG3 * Math.Tan(ALFARADG3)) / (ZG3 * 2) + EVOAPFG3 - angB3stg3
        raiodinamicoG3YT(0) = raiodinamicoG3(0) * ((Math.Sin(anguloevoXAP * (Math.Cos(alfarvd3G3)) ^ 3) / (Math.Cos(alfarvd3G3)) ^ 2) / 2) / (Math.Cos(AHRADG3))
        raiodinamicoG3X(0) = raiodinamicoG3(0) * Math.Cos(anguloevoXAP) / 2

        If Preview.CheckBox6.Checked = True Then ' folga lateral
            If RODAG3 = 1 Then
                If Internayes = 1 Then
                    raiodinamicoG3YT(0) = raiodinamicoG3YT(0) - FE1G3 / 2
                Else
                    raiodinamicoG3YT(0) = raiodinamicoG3YT(0) + FE1G3 / 2
                End If
            End If
            If RODAG3 = 2 Then
                raiodinamicoG3YT(0) = raiodinamicoG3YT(0) - FE2 / 2
            End If
        End If

        PG3X(0) = raiodinamicoG3X(0) * escformdes
        PG3Y(0) = raiodinamicoG3YT(0) * escformdes

        ' Walks inward one step at a time. Each diameter is clamped to DBG3, where the involute
        ' ends, so Acos stays defined, and the first clamped step sets ponto = 1 and ends the walk
        ' after storing the root data.
        For i = 1 To cont3
            raiodinamicoG3(i) = raiodinamicoG3(0) - dltain3 * i
            If raiodinamicoG3(i) < DBG3 Then
                raiodinamicoG3(i) = DBG3
                ponto = 1
                transp8 = ponto
            Else
                ' transp7 tracks the last computed index; if DIG3 ≥ DBG3 no step is clamped, the
                ' loop runs to 100 and ponto stays 0.
                ponto = 0
                transp7 = i
            End If

            solucao13g3 = DBG3 / raiodinamicoG3(i)
            betarad13g3 = Math.Acos(solucao13g3)
            angB3stg3 = Math.Tan(betarad13g3) - betarad13g3
            alfarvd3G3 = (Math.Atan((Math.Tan(AHRADG3)) * (raiodinamicoG3(i) / DPG3)))
            evoAlfarvd3g3 = Math.Tan(alfarvd3G3) - alfarvd3G3

            anguloevoXAP = (Math.PI + 4 * XG3 * Math.Tan(ALFARADG3)) / (ZG3 * 2) + EVOAPFG3 - angB3stg3
            raiodinamicoG3YT(i) = raiodinamicoG3(i) * ((Math.Sin(anguloevoXAP * (Math.Cos(alfarvd3G3)) ^ 3) / (Math.Cos(alfarvd3G3)) ^ 2) / 2) / (Math.Cos(AHRADG3))
            raiodinamicoG3X(i) = raiodinamicoG3(i) * Math.Cos(anguloevoXAP) / 2

            If Preview.CheckBox6.Checked = True Then ' folga lateral
                If RODAG3 = 1 Then
                    If Internayes = 1 Then
                        raiodinamicoG3YT(i) = raiodinamicoG3YT(i) - FE1G3 / 2
                    Else
                        raiodinamicoG3YT(i) = raiodinamicoG3YT(i) + FE1G3 / 2
                    End If
                End If
                If RODAG3 = 2 Then
                    raiodinamicoG3YT(i) = raiodinamicoG3YT(i) - FE2 / 2
                End If
            End If

            PG3X(i) = raiodinamicoG3X(i) * escformdes
            PG3Y(i) = raiodinamicoG3YT(i) * escformdes
            ' XF1escalaPRE and YF1escalaPRE keep the unrotated scaled flank for the tooth loop,
            ' because PG3X and PG3Y are overwritten there.
            XF1escalaPRE(i) = PG3X(i)
            YF1escalaPRE(i) = PG3Y(i)

            If ponto = 1 Then

                If transp8 = 3 Then
                    Exit For
                End If
                Dim xt0, angregf As Single

                ' The root point lies on the ray through the point before the clamp, at angle
                ' atan(Y / X) from the X axis and radius DIG3 / 2, so the base line runs radially
                ' from the base circle to the root.
                xt0 = raiodinamicoG3YT(i - 1) / raiodinamicoG3X(i - 1)
                angregf = Math.Atan(xt0)
                ' Index 100 is reused for this root point, both in the pixel arrays and in
                ' XF1escalaPRE.
                PG3Y(100) = (DIG3 / 2) * Math.Sin(angregf) * escformdes
                PG3X(100) = (DIG3 / 2) * Math.Cos(angregf) * escformdes
                XF1escalaPRE(100) = PG3X(100)
                YF1escalaPRE(100) = PG3Y(100)

                If Preview.CheckBox7.Checked = False Then
                End If

                ' transp7 = i keeps the clamped point on the base circle in the drawn flank;
                ' transp11/12 hold the point before the clamp and transp13/14 the root point,
                ' which feed the base line and the root curve.
                transp7 = i

                transp11 = XF1escalaPRE(i - 1)
                transp12 = YF1escalaPRE(i - 1)

                transp13 = XF1escalaPRE(100)
                transp14 = YF1escalaPRE(100)

                Exit For
            End If

        Next i

        Dim RealCircleg3 As New Rectangle

        If Preview.Evoinfinta6.Checked = False Then ' decrementando o xg3 estou diminuindo tb o deg3
            DEG3 = DEG3
        Else
            DEG3 = DEG3 - 2 * MG3
        End If

        ' Bounding box of the tip circle around the gear centre; X includes fatorA3 and Y does
        ' not, so gear 2 is only shifted sideways. Rectangle fields are Integer, so these values
        ' are rounded to whole pixels.
        RealCircleg3.X = -DEG3 / 2 * escformdes + centroformxpr + DXform + fatorA3
        RealCircleg3.Y = -DEG3 / 2 * escformdes + centroformypr + DYform
        RealCircleg3.Width = DEG3 * escformdes
        RealCircleg3.Height = DEG3 * escformdes

        Dim angmudg3 As Single
        Dim dentadog3i As Single

        ' This resets the deslangprev for gear 1 from Internayes unless the file overlay is on, in
        ' which case the PrevInvoVao phase set above is kept.
        If RODAG3 = 1 Then
            If PrevInvoyn <> 1 Then
                If Internayes = 1 Then
                    deslangprev = 0
                Else
                    deslangprev = 180 / (ZG3)
                End If
            End If
            ' Each tooth gets an arc of the tip circle from −ANG_DiaEXT to +ANG_DiaEXT around its
            ' axis, turned by deslangprev; the loop adds ZG3 − 1 more at steps of 360 / ZG3, so
            ' with ZG3 = 20 and deslangprev = 9 arcs are centred at 9°, 27°, 45° and so on.
            angmudg3 = deslangprev
            myGraphicsr3.DrawArc(Canetag3vdexterno, RealCircleg3, (-1 * ANG_DiaEXT) + angmudg3, 2 * ANG_DiaEXT)
            dentadog3i = ZG3

            For i = 1 To dentadog3i - 1
                myGraphicsr3.DrawArc(Canetag3vdexterno, RealCircleg3, (-1 * ANG_DiaEXT) + ((360 / dentadog3i) * i) + angmudg3, 2 * ANG_DiaEXT)
            Next
        End If

        Dim angmudg32, dentadog3i2 As Single

        If RODAG3 = 2 Then
            angmudg32 = deslangprev
            dentadog3i2 = ZG3
            ' Gear 2 uses the same arcs turned 180° so its teeth face the other way, matching the
            ' +180 in its flank rotation.
            myGraphicsr3.DrawArc(Canetag3vdexterno, RealCircleg3, (-1 * ANG_DiaEXT) + 180 + angmudg32, 2 * ANG_DiaEXT)

            For i = 1 To dentadog3i2 - 1
                myGraphicsr3.DrawArc(Canetag3vdexterno, RealCircleg3, (-1 * ANG_DiaEXT) + ((360 / dentadog3i2) * i) + 180 + angmudg32, 2 * ANG_DiaEXT)
            Next
        End If


        'circulo DIGP3 --------------------------------------------------------

        Dim DIGP3 As New Rectangle

        DIGP3.X = -DIG3 / 2 * escformdes + centroformxpr + DXform + fatorA3
        DIGP3.Y = -DIG3 / 2 * escformdes + centroformypr + DYform
        DIGP3.Width = DIG3 * escformdes
        DIGP3.Height = DIG3 * escformdes

        ' A full circle at DIG3, drawn for every redraw with the CheckBox5-controlled pen.
        myGraphicsr3.DrawArc(Canetag3ct, DIGP3, 0, 360)

        Dim DIG3aux As Rectangle
        Dim DIG3r As Double

        If RODAG3 = 1 Then
            If Preview.DiaQQck1.Checked = True Then
                DIG3aux = New Rectangle
                ' The text is converted to Double when assigned to DIG3r, so non-numeric text in
                ' the box raises a conversion error.
                DIG3r = Preview.DiaQQc1.Text
                DIG3aux.X = -DIG3r / 2 * escformdes + centroformxpr + DXform + fatorA3
                DIG3aux.Y = -DIG3r / 2 * escformdes + centroformypr + DYform
                DIG3aux.Width = DIG3r * escformdes
                DIG3aux.Height = DIG3r * escformdes
                myGraphicsr3.DrawArc(Canetag3eci, DIG3aux, 0, 360)
            End If
        End If

        If RODAG3 = 2 Then
            If Preview.DiaQQck2.Checked = True Then
                DIG3aux = New Rectangle
                DIG3r = Preview.DiaQQc2.Text
                DIG3aux.X = -DIG3r / 2 * escformdes + centroformxpr + DXform + fatorA3
                DIG3aux.Y = -DIG3r / 2 * escformdes + centroformypr + DYform
                DIG3aux.Width = DIG3r * escformdes
                DIG3aux.Height = DIG3r * escformdes
                myGraphicsr3.DrawArc(Canetag3eci, DIG3aux, 0, 360)
            End If
        End If

        ' CheckBox9 adds the DBG3 circle, where the flank walk stops.
        If Preview.CheckBox9.Checked = True Then
            Dim DIG3circle As New Rectangle
            DIG3circle.X = -DBG3 / 2 * escformdes + centroformxpr + DXform + fatorA3
            DIG3circle.Y = -DBG3 / 2 * escformdes + centroformypr + DYform
            DIG3circle.Width = DBG3 * escformdes
            DIG3circle.Height = DBG3 * escformdes
            myGraphicsr3.DrawArc(Canetag3auxg3, DIG3circle, 0, 360)
        End If

        ' For each tooth, flank points 1 to transp7 are rotated by −360/ZG3 per tooth plus
        ' deslangprev (plus 180 for gear 2) and joined by segments; with ZG3 = 20 and deslangprev
        ' = 9, tooth 1 sits at −9° and tooth 2 at −27°. transp6 keeps the tooth number for the
        ' base-line block.
        For h3pre = 1 To ZG3
            transp6 = h3pre
            For i3pre = 1 To transp7

                transp9 = i3pre
                x1a0 = XF1escalaPRE(i3pre)
                y1a0 = YF1escalaPRE(i3pre)

                If RODAG3 = 1 Then
                    angrot = ((-360 / ZG3) * (h3pre)) + deslangprev + 0
                End If

                If RODAG3 = 2 Then
                    angrot = ((-360 / ZG3) * (h3pre)) + deslangprev + 180
                End If

                ' The rotated point is read back from x1af and y1af after the call, so x1a0, y1a0
                ' and angrot have to be set before it.
                Gira_pontos_1()

                ' Rotated points overwrite the working arrays; only XF1escalaPRE keeps the
                ' unrotated flank for the next tooth.
                raiodinamicoG3X(i3pre) = x1af
                raiodinamicoG3YT(i3pre) = y1af

                PG3X(i3pre) = raiodinamicoG3X(i3pre)
                PG3Y(i3pre) = raiodinamicoG3YT(i3pre)

                ' Segments start at index 2, joining each point to the one before it, so index 0
                ' is never drawn.
                If i3pre >= 2 Then

                    myGraphicsr3.DrawLine(Canetag3lainterno, PG3X(i3pre - 1) + centroformxpr + DXform + fatorA3, PG3Y(i3pre - 1) + centroformypr + DYform, PG3X(i3pre) + centroformxpr + DXform + fatorA3, PG3Y(i3pre) + centroformypr + DYform)
                    ' Negating Y reflects the rotated flank across the horizontal axis, which
                    ' draws the mirror-image flank without computing it.
                    myGraphicsr3.DrawLine(Canetag3lainterno, PG3X(i3pre - 1) + centroformxpr + DXform + fatorA3, -1 * PG3Y(i3pre - 1) + centroformypr + DYform, PG3X(i3pre) + centroformxpr + DXform + fatorA3, -1 * PG3Y(i3pre) + centroformypr + DYform)

                End If

            Next i3pre

            ' base do dente
            If DIG3 < DBG3 Then
                ' Radial base line from the last involute point to the root point, drawn only when
                ' the root lies inside the base circle and CheckBox7 (root curve instead) is off;
                ' both ends get this tooth's rotation, and the line is mirrored like the flank.
                If Preview.CheckBox7.Checked = False Then
                    x1a0 = transp11
                    y1a0 = transp12

                    If RODAG3 = 1 Then
                        angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 0
                    End If

                    If RODAG3 = 2 Then
                        angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 180
                    End If

                    Gira_pontos_1()

                    transp15 = x1af
                    transp16 = y1af

                    x1a0 = transp13
                    y1a0 = transp14

                    If RODAG3 = 1 Then
                        angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 0
                    End If

                    If RODAG3 = 2 Then
                        angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 180
                    End If

                    Gira_pontos_1()

                    transp17 = x1af
                    transp18 = y1af

                    myGraphicsr3.DrawLine(Canetag3vdexterno, transp15 + centroformxpr + DXform + fatorA3, transp16 + centroformypr + DYform, transp17 + centroformxpr + DXform + fatorA3, transp18 + centroformypr + DYform)
                    myGraphicsr3.DrawLine(Canetag3vdexterno, transp15 + centroformxpr + DXform + fatorA3, -1 * transp16 + centroformypr + DYform, transp17 + centroformxpr + DXform + fatorA3, -1 * transp18 + centroformypr + DYform)
                End If
            End If


        Next h3pre


        '--------------- interna g3  -------------------------------------------------------


        If Internayes = 2 And RODAG3 = 1 Then

        Else

            ' CheckBox7 replaces the radial base line with a root curve, only once the walk
            ' reached the base circle (ponto = 1); this whole section is skipped for gear 1 when
            ' Internayes = 2.
            If Preview.CheckBox7.Checked = True Then ' linha de referencia da base

                If ponto = 1 Then

                    ' (DBG3 − DIG3)/2 is the radial gap from root to base circle; when it exceeds
                    ' RPG3 a 30-point curve is traced, otherwise circular fillets of radius RPG3
                    ' are drawn.
                    If (DBG3 - DIG3) / 2 > RPG3 Then


                        Dim xFE1dd, ccx, ccy, porcento, FEnx0, distP1oD, dist_P0C, distD0C, raiobase, profundidade, passo_aux As Double
                        Dim Xtrocaux(30) As Double
                        Dim Ytrocaux(30) As Double
                        Dim Xtroca(30) As Double
                        Dim Ytroca(30) As Double
                        Dim Xptrocaux(30) As Double
                        Dim cr0, anguloPressao, catetoADV, catetoADJ, anguloA, anguloD0C, angOP, angOPg2, ang_centro_aux_Xtroca8 As Double

                        Dim xgy3 As String
                        xgy3 = ""


                        porcento = MG3

                        xFE1dd = ZG3
                        ccx = DPG3
                        ccy = DIG3
                        FEnx0 = DBG3
                        ' Inputs are copied into local names (ccx is DPG3, ccy is DIG3, FEnx0 is
                        ' DBG3, xFE1dd is ZG3); the angle is converted to degrees because the
                        ' formulas below convert it back.
                        anguloPressao = ALFARADG3 * 180 / Math.PI
                        catetoADJ = AHG3
                        ' raiobase starts from SSoG3 and loses the full clearance FE1G3 or FE2
                        ' when CheckBox6 is on, whereas the flank took half of it.
                        raiobase = SSoG3
                        profundidade = RPG3
                        If Preview.CheckBox6.Checked = True Then
                            If RODAG3 = 1 Then
                                raiobase = raiobase - FE1G3
                            End If
                            If RODAG3 = 2 Then
                                raiobase = raiobase - FE2
                            End If
                        End If


                        ' The curve spans radii from DBG3/2 down to DIG3/2 + RPG3 in 30 equal
                        ' steps: DBG3 = 40, DIG3 = 34 and RPG3 = 0.5 give 20 to 17.5, a step of
                        ' about 0.083, with cr0 starting one step below 20.
                        Xtrocaux(1) = (FEnx0 / 2)
                        Xtrocaux(30) = (ccy / 2) + profundidade

                        Dim dltaxd3 As Double

                        dltaxd3 = (Xtrocaux(1) - Xtrocaux(30)) / 30

                        cr0 = Xtrocaux(1) - dltaxd3
                        angOPg2 = Math.Log(Xtrocaux(1) - Xtrocaux(30) + 1) / 29


                        For i = 1 To 30

                            ' Keeps cr0 at or above the lower bound Xtrocaux(30).
                            If cr0 < Xtrocaux(30) Then
                                cr0 = Xtrocaux(30)
                            End If

                            ' distP1oD is DPG3/2 − DIG3/2 − RPG3, so ccx/2 − distP1oD equals
                            ' DIG3/2 + RPG3, the lower bound; the Acos ratio therefore stays at
                            ' most 1 because cr0 is never below it.
                            distP1oD = ((ccx / 2) - (ccy / 2) - profundidade)
                            distD0C = Math.Acos(((ccx / 2) - distP1oD) / cr0)
                            passo_aux = ((distP1oD * Math.Tan(distD0C) / (ccx / 2)) - Math.Tan(distD0C)) + distD0C
                            ' The other leg of a right triangle with hypotenuse cr0; its square is
                            ' not negative for the same reason.
                            dist_P0C = Math.Sqrt((cr0) ^ 2 - ((ccx / 2) - distP1oD) ^ 2)
                            catetoADV = Math.Atan(((ccx / 2) - distP1oD - ((cr0) ^ 2 / (ccx / 2))) / (dist_P0C))
                            ' Law of cosines: the distance from the gear centre to a point RPG3
                            ' away from a point at radius cr0, with the angle set by catetoADV;
                            ' this is the radius of the curve point.
                            catetoADJ = Math.Sqrt(cr0 ^ 2 + profundidade * (profundidade - 2 * cr0 * Math.Sin(catetoADV)))
                            anguloA = Math.Atan(Math.Cos(catetoADV) / ((cr0 / profundidade) - Math.Sin(catetoADV))) + passo_aux
                            ' Circular pitch π·DPG3/ZG3 minus raiobase; half of it, less terms for
                            ' the pressure angle and RPG3, becomes an angle at the pitch radius on
                            ' the next line.
                            anguloD0C = (((ccx * Math.PI) / xFE1dd)) - raiobase
                            angOP = anguloD0C / 2 - ((ccx / 2 - ccy / 2)) * (Math.Tan((anguloPressao * Math.PI) / 180)) - (Math.Tan((Math.PI / 4) - (Math.PI / 2) * Math.Tan((anguloPressao * Math.PI) / 180) / Math.PI) * profundidade)

                            ' Angular position of the curve point in radians: π/ZG3 minus that arc
                            ' over DPG3/2 minus anguloA; the 180/π and π/180 factors cancel.
                            angOP = 180 / Math.PI * ((Math.PI / xFE1dd) - (angOP / (ccx / 2)) - anguloA) * Math.PI / 180

                            ' Y is divided by cos(AHRADG3) as on the flank, and both coordinates
                            ' are scaled to pixels here.
                            Ytroca(i) = (catetoADJ * (Math.Sin(angOP))) / Math.Cos(AHRADG3) * escformdes
                            Xtroca(i) = catetoADJ * Math.Cos(angOP) * escformdes

                            xgy3 += (Xtroca(i)) & "," & (Ytroca(i)) & Environment.NewLine

                            ' transp15 to transp18 describe each segment, with the first one
                            ' starting at the last involute point transp11/12, but the curve is
                            ' actually drawn later from X1troc.
                            If i = 1 Then
                                transp15 = (transp11)
                                transp16 = (-1 * transp12)
                            Else
                                transp15 = (Xtroca(i - 1))
                                transp16 = (-1 * Ytroca(i - 1))
                            End If


                            transp17 = (Xtroca(i))
                            transp18 = (-1 * Ytroca(i))

                            ' Point i goes into slot i + 1 with positive Y; slot 1 receives the
                            ' last involute point after the loop, so slots 1 to 31 form one chain
                            ' from the involute into the root.
                            X1troc(i + 1) = transp17
                            Y1troc(i + 1) = -1 * transp18

                            cr0 = cr0 - dltaxd3

                        Next

                        X1troc(1) = (transp11)
                        Y1troc(1) = (transp12)

                        Dim qwe1, qwe2, qwe3 As String

                        qwe1 = " "
                        qwe2 = " "
                        qwe3 = " "

                        ' Runs ZG3 + 1 times; i = 0 and i = ZG3 give the same angle, so that
                        ' position is drawn twice. Each pass rotates the chain into slots 51–81
                        ' and its Y-mirrored copy into slots 101–131, then draws 30 segments from
                        ' each.
                        For i = 0 To ZG3
                            For j = 1 To 31

                                x1a0 = X1troc(j)
                                y1a0 = 1 * Y1troc(j)

                                If RODAG3 = 1 Then
                                    angrot = ((-360 / ZG3) * (i)) + deslangprev + 0
                                End If

                                If RODAG3 = 2 Then
                                    angrot = ((-360 / ZG3) * (i)) + deslangprev + 180
                                End If

                                Gira_pontos_1()

                                X1troc(50 + j) = x1af
                                Y1troc(50 + j) = y1af


                                x1a0 = 1 * X1troc(j)
                                y1a0 = -1 * Y1troc(j)

                                If RODAG3 = 1 Then
                                    angrot = ((-360 / ZG3) * (i)) + deslangprev + 0
                                End If

                                If RODAG3 = 2 Then
                                    angrot = ((-360 / ZG3) * (i)) + deslangprev + 180
                                End If

                                Gira_pontos_1()

                                X1troc(100 + j) = x1af
                                Y1troc(100 + j) = y1af

                                qwe2 += "ponto: " & j & " x50 = " & (X1troc(50 + (j))) & " , y50 = " & (Y1troc(50 + (j))) & " x100 = " & (X1troc(100 + (j))) & " , y100 = " & (Y1troc(100 + (j))) & Environment.NewLine

                            Next

                            qwe2 = " "

                            For j = 1 To 30

                                ' Y is negated when drawing, so the slot-51 chain appears
                                ' reflected and the slot-101 chain, built from −Y, appears
                                ' upright.
                                myGraphicsr3.DrawLine(Canetag3vd, X1troc(50 + (j)) + centroformxpr + DXform + fatorA3, -1 * Y1troc(50 + (j)) + centroformypr + DYform, X1troc(50 + (j + 1)) + centroformxpr + DXform + fatorA3, -1 * Y1troc(50 + (j + 1)) + centroformypr + DYform)
                                myGraphicsr3.DrawLine(Canetag3vd, X1troc(100 + (j)) + centroformxpr + DXform + fatorA3, -1 * Y1troc(100 + (j)) + centroformypr + DYform, X1troc(100 + (j + 1)) + centroformxpr + DXform + fatorA3, -1 * Y1troc(100 + (j + 1)) + centroformypr + DYform)

                            Next

                        Next



                    Else

                        Dim dlta_pc0 As Double
                        ' Circular fillet: the fillet circle of radius RPG3 has its centre DIG3/2
                        ' + RPG3 from the gear centre, so it touches the root circle.
                        dlta_pc0 = DIG3 / 2 + RPG3
                        Dim lba0, lcb0, ac_ang_p0, lin_c0, lip_p0_c0, lcc_p0_1stt_cente As Double

                        'passo 1---------------
                        lba0 = Math.Sqrt((dlta_pc0) ^ 2 - (DBG3 / 2) ^ 2)
                        ' lba0 is the tangent length from that centre to the base circle; in this
                        ' branch (DBG3 − DIG3)/2 ≤ RPG3 gives dlta_pc0 ≥ DBG3/2, so its Sqrt
                        ' argument is not negative. lin_c0, doubled to a diameter, is the distance
                        ' from the gear centre to the point lcb0 along that tangent.
                        lcb0 = lba0 - RPG3
                        ac_ang_p0 = Math.Atan(lcb0 / (DBG3 / 2))
                        lin_c0 = Math.Sqrt(lcb0 ^ 2 + (DBG3 / 2) ^ 2)
                        lip_p0_c0 = lin_c0 * 2

                        'passo 2------------------
                        Dim betaINVOLUTE3, betarad_INVOLUTE3, solucao_INVOLUTE3, anguloevo1_INVOLUTE3, anguloevo2_INVOLUTE3, ANGitotalevo_INVOLUTE3, anguloevoYT_INVOLUTE3, anguloevoX_INVOLUTE3, alfarvd_INVOLUTE3, evoAlfarvd23_INVOLUTE3, anguloevoXAP_INVOLUTE3 As Double
                        Dim XPTsobreposicao3, YPTsobreposicao3 As Single


                        ' lin_c0 ≥ DBG3/2 makes lip_p0_c0 ≥ DBG3, so the ratio is at most 1 and
                        ' Acos is defined; the flank formulas are then evaluated at that diameter,
                        ' clearance included.
                        solucao_INVOLUTE3 = DBG3 / lip_p0_c0
                        betarad_INVOLUTE3 = Math.Acos(solucao_INVOLUTE3)
                        anguloevo1_INVOLUTE3 = Math.Tan(betarad_INVOLUTE3) - betarad_INVOLUTE3
                        alfarvd_INVOLUTE3 = (Math.Atan((Math.Tan(AHRADG3)) * (lip_p0_c0 / DPG3)))
                        evoAlfarvd23_INVOLUTE3 = Math.Tan(alfarvd_INVOLUTE3) - alfarvd_INVOLUTE3

                        anguloevoXAP_INVOLUTE3 = (Math.PI + 4 * XG3 * Math.Tan(ALFARADG3)) / (ZG3 * 2) + EVOAPFG3 - anguloevo1_INVOLUTE3
                        anguloevoYT_INVOLUTE3 = lip_p0_c0 * ((Math.Sin(anguloevoXAP_INVOLUTE3 * (Math.Cos(alfarvd_INVOLUTE3)) ^ 3) / (Math.Cos(alfarvd_INVOLUTE3)) ^ 2) / 2) / (Math.Cos(AHRADG3))
                        anguloevoX_INVOLUTE3 = lip_p0_c0 * Math.Cos(anguloevoXAP_INVOLUTE3) / 2

                        If Preview.CheckBox6.Checked = True Then ' folga lateral
                            If RODAG3 = 1 Then
                                anguloevoYT_INVOLUTE3 = anguloevoYT_INVOLUTE3 - FE1G3 / 2
                            End If
                            If RODAG3 = 2 Then
                                anguloevoYT_INVOLUTE3 = anguloevoYT_INVOLUTE3 - FE2 / 2
                            End If
                        End If

                        'Angulo do ponto do p0
                        Dim ang_p0_1 As Double
                        ang_p0_1 = Math.Atan(anguloevoX_INVOLUTE3 / anguloevoYT_INVOLUTE3)

                        'Centro do circulo tangente c0
                        Dim PT0_OP As Single
                        ' Centre of the fillet circle in model units: RPG3 away from the flank
                        ' point, at angle ac_ang_p0 − anguloevoXAP_INVOLUTE3.
                        PT0_OP = RPG3 * Math.Sin(ac_ang_p0 - anguloevoXAP_INVOLUTE3) + anguloevoX_INVOLUTE3

                        Dim OC0_OP As Single
                        OC0_OP = RPG3 * Math.Cos(ac_ang_p0 - anguloevoXAP_INVOLUTE3) + anguloevoYT_INVOLUTE3

                        Dim ang_c0, deslang_p0, ang_c0X, deslang_p0X As Single

                        If RODAG3 = 2 Then
                            ' DrawArc start and sweep in degrees: start at 180° plus the tooth
                            ' half-angle (90° plus it for the mirrored circle), sweep 90° minus
                            ' twice it, with gear 2 adding 180°; a half-angle of 0.1 rad ≈ 5.73°
                            ' gives start 185.73° and sweep 78.54°.
                            ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + 180
                            deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + 180
                            deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        Else
                            ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI
                            deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI
                            deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        End If


                        Dim RaioPgA As New Rectangle
                        ' Unlike the flank points, these centres are scaled from model units here.
                        RaioPgA.X = (PT0_OP - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                        RaioPgA.Y = (OC0_OP - RPG3) * escformdes + centroformypr + DYform
                        RaioPgA.Width = 2 * RPG3 * escformdes
                        RaioPgA.Height = 2 * RPG3 * escformdes

                        Dim CirculoX3 As New Rectangle

                        CirculoX3.X = (PT0_OP - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                        ' Reflecting a circle centred at Y = OC0_OP puts its top edge at −OC0_OP −
                        ' RPG3, hence the negated sum.
                        CirculoX3.Y = -(OC0_OP + RPG3) * escformdes + centroformypr + DYform
                        CirculoX3.Width = 2 * RPG3 * escformdes
                        CirculoX3.Height = 2 * RPG3 * escformdes

                        ' Unrotated fillets at the base position, drawn before the per-tooth
                        ' copies.
                        myGraphicsr3.DrawArc(Canetag3vd, RaioPgA, ang_c0, deslang_p0)
                        myGraphicsr3.DrawArc(Canetag3vd, CirculoX3, ang_c0X, deslang_p0X)


                        Dim RaioPgAdentados As New Rectangle

                        Dim CirculoX3dentado As New Rectangle

                        ' Each copy rotates the centre by +360/ZG3 per tooth plus deslangprev, the
                        ' opposite sign to the flank loop, and adds the same angle to the arc
                        ' start so the arc keeps its place relative to the tooth.
                        For h_grgA = 1 To ZG3

                            x1a0 = PT0_OP
                            y1a0 = OC0_OP

                            If RODAG3 = 1 Then
                                angrot = (360 / ZG3) * h_grgA + deslangprev
                            End If
                            If RODAG3 = 2 Then
                                angrot = (360 / ZG3) * h_grgA + deslangprev + 180
                            End If

                            Gira_pontos_1()

                            RaioPgAdentados.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                            RaioPgAdentados.Y = (y1af - RPG3) * escformdes + centroformypr + DYform
                            RaioPgAdentados.Width = 2 * RPG3 * escformdes
                            RaioPgAdentados.Height = 2 * RPG3 * escformdes

                            If RODAG3 = 2 Then
                                ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + (360 / ZG3 * (h_grgA) + deslangprev) + 180
                                deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            Else
                                ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + (360 / ZG3 * (h_grgA) + deslangprev)
                                deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            End If

                            myGraphicsr3.DrawArc(Canetag3vd, RaioPgAdentados, ang_c0, deslang_p0)
                        Next


                        For v_grgA = 1 To ZG3

                            x1a0 = PT0_OP
                            y1a0 = OC0_OP

                            If RODAG3 = 1 Then
                                angrot = (360 / ZG3) * v_grgA + deslangprev
                            End If
                            If RODAG3 = 2 Then
                                angrot = (360 / ZG3) * v_grgA + deslangprev + 180
                            End If

                            Gira_pontos_1()

                            CirculoX3dentado.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                            CirculoX3dentado.Y = -(y1af + RPG3) * escformdes + centroformypr + DYform
                            CirculoX3dentado.Width = 2 * RPG3 * escformdes
                            CirculoX3dentado.Height = 2 * RPG3 * escformdes

                            If RODAG3 = 2 Then
                                ' For the mirrored fillet the rotation is subtracted from the
                                ' start angle, because reflection across the horizontal axis
                                ' reverses the direction of angles.
                                ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI - (360 / ZG3 * (v_grgA) + deslangprev) + 180
                                deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            Else
                                ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI - (360 / ZG3 * (v_grgA) + deslangprev)
                                deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                            End If

                            myGraphicsr3.DrawArc(Canetag3vd, CirculoX3dentado, ang_c0X, deslang_p0X)
                        Next


                    End If

                Else ' desenho com a base

                    ' Same fillet construction for CheckBox7 when the walk never reached the base
                    ' circle; only the rotated copies are drawn. ponto = 0 means DIG3 ≥ DBG3, so
                    ' dlta_pc0 = DIG3/2 + RPG3 exceeds DBG3/2 and the Sqrt is defined.
                    Dim dlta_pc0 As Double
                    dlta_pc0 = DIG3 / 2 + RPG3
                    Dim lba0, lcb0, ac_ang_p0, lin_c0, lip_p0_c0, lcc_p0_1stt_cente As Double

                    'passo 1---------------
                    lba0 = Math.Sqrt((dlta_pc0) ^ 2 - (DBG3 / 2) ^ 2)
                    lcb0 = lba0 - RPG3
                    ac_ang_p0 = Math.Atan(lcb0 / (DBG3 / 2))
                    lin_c0 = Math.Sqrt(lcb0 ^ 2 + (DBG3 / 2) ^ 2)
                    lip_p0_c0 = lin_c0 * 2

                    'passo 2------------------
                    Dim betaINVOLUTE3, betarad_INVOLUTE3, solucao_INVOLUTE3, anguloevo1_INVOLUTE3, anguloevo2_INVOLUTE3, ANGitotalevo_INVOLUTE3, anguloevoYT_INVOLUTE3, anguloevoX_INVOLUTE3, alfarvd_INVOLUTE3, evoAlfarvd23_INVOLUTE3, anguloevoXAP_INVOLUTE3 As Double
                    Dim XPTsobreposicao3, YPTsobreposicao3 As Single


                    solucao_INVOLUTE3 = DBG3 / lip_p0_c0
                    betarad_INVOLUTE3 = Math.Acos(solucao_INVOLUTE3)
                    anguloevo1_INVOLUTE3 = Math.Tan(betarad_INVOLUTE3) - betarad_INVOLUTE3
                    alfarvd_INVOLUTE3 = (Math.Atan((Math.Tan(AHRADG3)) * (lip_p0_c0 / DPG3)))
                    evoAlfarvd23_INVOLUTE3 = Math.Tan(alfarvd_INVOLUTE3) - alfarvd_INVOLUTE3

                    anguloevoXAP_INVOLUTE3 = (Math.PI + 4 * XG3 * Math.Tan(ALFARADG3)) / (ZG3 * 2) + EVOAPFG3 - anguloevo1_INVOLUTE3
                    anguloevoYT_INVOLUTE3 = lip_p0_c0 * ((Math.Sin(anguloevoXAP_INVOLUTE3 * (Math.Cos(alfarvd_INVOLUTE3)) ^ 3) / (Math.Cos(alfarvd_INVOLUTE3)) ^ 2) / 2) / (Math.Cos(AHRADG3))
                    anguloevoX_INVOLUTE3 = lip_p0_c0 * Math.Cos(anguloevoXAP_INVOLUTE3) / 2

                    If Preview.CheckBox6.Checked = True Then ' folga lateral
                        If RODAG3 = 1 Then
                            anguloevoYT_INVOLUTE3 = anguloevoYT_INVOLUTE3 - FE1G3 / 2
                        End If
                        If RODAG3 = 2 Then
                            anguloevoYT_INVOLUTE3 = anguloevoYT_INVOLUTE3 - FE2 / 2
                        End If
                    End If

                    'Angulo do ponto do p0
                    Dim ang_p0_1 As Double
                    ang_p0_1 = Math.Atan(anguloevoX_INVOLUTE3 / anguloevoYT_INVOLUTE3)

                    'Centro do circulo tangente c0
                    Dim PT0_OP As Single
                    PT0_OP = RPG3 * Math.Sin(ac_ang_p0 - anguloevoXAP_INVOLUTE3) + anguloevoX_INVOLUTE3

                    Dim OC0_OP As Single
                    OC0_OP = RPG3 * Math.Cos(ac_ang_p0 - anguloevoXAP_INVOLUTE3) + anguloevoYT_INVOLUTE3

                    Dim ang_c0, deslang_p0, ang_c0X, deslang_p0X As Single

                    If RODAG3 = 2 Then
                        ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + 180
                        deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + 180
                        deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                    Else
                        ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI
                        deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI
                        deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                    End If


                    Dim RaioPgA As New Rectangle
                    RaioPgA.X = (PT0_OP - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                    RaioPgA.Y = (OC0_OP - RPG3) * escformdes + centroformypr + DYform
                    RaioPgA.Width = 2 * RPG3 * escformdes
                    RaioPgA.Height = 2 * RPG3 * escformdes

                    Dim CirculoX3 As New Rectangle

                    CirculoX3.X = (PT0_OP - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                    CirculoX3.Y = -(OC0_OP + RPG3) * escformdes + centroformypr + DYform
                    CirculoX3.Width = 2 * RPG3 * escformdes
                    CirculoX3.Height = 2 * RPG3 * escformdes

                    Dim RaioPgAdentados As New Rectangle

                    Dim CirculoX3dentado As New Rectangle

                    ' Per-tooth copies as in the other fillet branch: the centre and arc start are
                    ' turned by the same angle, and the mirrored loop below subtracts it from the
                    ' start.
                    For h_grgA = 1 To ZG3

                        x1a0 = PT0_OP
                        y1a0 = OC0_OP

                        If RODAG3 = 1 Then
                            angrot = (360 / ZG3) * h_grgA + deslangprev
                        End If
                        If RODAG3 = 2 Then
                            angrot = (360 / ZG3) * h_grgA + deslangprev + 180
                        End If

                        Gira_pontos_1()

                        RaioPgAdentados.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                        RaioPgAdentados.Y = (y1af - RPG3) * escformdes + centroformypr + DYform
                        RaioPgAdentados.Width = 2 * RPG3 * escformdes
                        RaioPgAdentados.Height = 2 * RPG3 * escformdes

                        If RODAG3 = 2 Then
                            ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + (360 / ZG3 * (h_grgA) + deslangprev) + 180
                            deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        Else
                            ang_c0 = 180 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI + (360 / ZG3 * (h_grgA) + deslangprev)
                            deslang_p0 = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        End If

                        myGraphicsr3.DrawArc(Canetag3vd, RaioPgAdentados, ang_c0, deslang_p0)
                    Next

                    For v_grg = 1 To ZG3

                        x1a0 = PT0_OP
                        y1a0 = OC0_OP

                        If RODAG3 = 1 Then
                            angrot = (360 / ZG3) * v_grg + deslangprev
                        End If
                        If RODAG3 = 2 Then
                            angrot = (360 / ZG3) * v_grg + deslangprev + 180
                        End If

                        Gira_pontos_1()

                        CirculoX3dentado.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + fatorA3
                        CirculoX3dentado.Y = -(y1af + RPG3) * escformdes + centroformypr + DYform
                        CirculoX3dentado.Width = 2 * RPG3 * escformdes
                        CirculoX3dentado.Height = 2 * RPG3 * escformdes

                        If RODAG3 = 2 Then
                            ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI - (360 / ZG3 * (v_grg) + deslangprev) + 180
                            deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        Else
                            ang_c0X = 90 + anguloevoXAP_INVOLUTE3 * 180 / Math.PI - (360 / ZG3 * (v_grg) + deslangprev)
                            deslang_p0X = 90 - anguloevoXAP_INVOLUTE3 * 2 * 180 / Math.PI
                        End If

                        myGraphicsr3.DrawArc(Canetag3vd, CirculoX3dentado, ang_c0X, deslang_p0X)
                    Next


                End If


            End If

        End If


        contag3 = 1
        ' Optional overlay from a text file under caminho: the gap profile Matrix_vao.txt when
        ' PrevInvoVao = 1, otherwise Matrix_acab.txt, drawn with the flank pen.
        If PrevInvoyn = 1 Then
            If PrevInvoVao = 1 Then
                Using reader As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_vao.txt")
                    ' Each record is four lines, x1, y1, x2, y2 in model units, drawn as one
                    ' segment scaled and placed like the gear; Y is not negated, so stored Y grows
                    ' downward on screen. Peek is tested only before the first line of a record.
                    Do While reader.Peek >= 0
                        transp20 = reader.ReadLine()
                        transp21 = reader.ReadLine()
                        transp22 = reader.ReadLine()
                        transp23 = reader.ReadLine()

                        myGraphicsr3.DrawLine(Canetag3lainterno, transp20 * escformdes + centroformxpr + DXform + fatorA3, transp21 * escformdes + centroformypr + DYform, transp22 * escformdes + centroformxpr + DXform + fatorA3, transp23 * escformdes + centroformypr + DYform)
                    Loop
                End Using
            Else

                Using reader As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_acab.txt")
                    Do While reader.Peek >= 0
                        transp20 = reader.ReadLine()
                        transp21 = reader.ReadLine()
                        transp22 = reader.ReadLine()
                        transp23 = reader.ReadLine()

                        myGraphicsr3.DrawLine(Canetag3lainterno, transp20 * escformdes + centroformxpr + DXform + fatorA3, transp21 * escformdes + centroformypr + DYform, transp22 * escformdes + centroformxpr + DXform + fatorA3, transp23 * escformdes + centroformypr + DYform)
                    Loop
                End Using
            End If
        End If

        ' PrevSFCO = 2 adds segments in the same four-line format from Matrix_SFCO.txt under
        ' caminhosf, drawn in black.
        If PrevSFCO = 2 Then

            Using reader As System.IO.StreamReader = System.IO.File.OpenText(caminhosf & "Matrix_SFCO.txt")
                Do While reader.Peek >= 0
                    transp20 = reader.ReadLine()
                    transp21 = reader.ReadLine()
                    transp22 = reader.ReadLine()
                    transp23 = reader.ReadLine()

                    myGraphicsr3.DrawLine(Canetag3eca, transp20 * escformdes + centroformxpr + DXform + fatorA3, transp21 * escformdes + centroformypr + DYform, transp22 * escformdes + centroformxpr + DXform + fatorA3, transp23 * escformdes + centroformypr + DYform)
                Loop
            End Using

        End If

        ' The pens are created on every call and are disposed before returning.
        Canetag3.Dispose()
        Canetag3vd.Dispose()
        Canetag3vdexterno.Dispose()
        Canetag3la.Dispose()
        Canetag3lainterno.Dispose()
        Canetag3ct.Dispose()
        Canetag3auxg3.Dispose()
        Canetag3center.Dispose()
        Canetag3eci.Dispose()
        Canetag3eca.Dispose()

        ' Assigning the bitmap shows everything drawn on it through myGraphicsr3.
        Preview.PictureBox2.Image = PrintImagem

    End Sub

End Module
