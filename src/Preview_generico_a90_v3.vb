''' <summary>
''' Draws a gear preview onto myGraphicsr2, using sizes and flags held in module-level variables and
''' controls on the Preview form. It samples one tooth flank from DEG3 down towards DIG3 with the
''' involute and helix formulas, stopping early at DBG3. It then passes each point through
''' Gira_pontos_1 once for each of the ZG3 positions. Around the teeth it draws outer, root and
''' optional reference circles, the root fillet (a 30-point curve or circular arcs) and, when
''' PrevInvoyn is 1, line segments read from a text file. Stages hand data on through shared
''' variables (XF1escalaPRE/YF1escalaPRE, transp7 to transp18, np1, deslangprev), so the flank pass
''' must run before the tooth, root-line and fillet stages that read them.
''' </summary>
Module Preview_generico_a90_v3

    Public Sub Redesenha_preview_generico_a90_v3()
        ' myPX first holds the diameter sampled at each flank step; the tooth loop later reuses
        ' it, together with myPY, for rotated x and y values.
        Dim myPoints(), myPointsX(), myPX(), myPY() As Single
        Dim np As Integer = 0
        Dim nps As Integer = 0
        ' np1 is set to 1 only on the step where the sampled diameter falls below DBG3. After the
        ' flank loop it stays 1 if that happened and 0 if all 100 steps stayed above DBG3; the
        ' fillet code branches on this value.
        Dim np1 As Integer = 0

        ' Each pen below follows one rule. While its checkbox is ticked it keeps its highlight
        ' colour at width 2. Otherwise RODAG3 = 1 gives green width 1, RODAG3 = 2 gives blue width
        ' 1, and any other RODAG3 keeps the initial pen. A pen that is replaced is disposed at
        ' once, and the survivors are disposed at the end.
        Dim myPenLineColorEvo As New Pen(Color.Green, 1)
        ' myPenLineColorExt draws every line and arc of the CheckBox7 root-fillet section.
        Dim myPenLineColorExt As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            myPenLineColorExt.Dispose() : myPenLineColorExt = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then myPenLineColorExt.Dispose() : myPenLineColorExt = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then myPenLineColorExt.Dispose() : myPenLineColorExt = New Pen(Color.Blue, 1)
        End If
        ' myPenLineColorExtd draws the outer-circle arcs and the straight root segments.
        Dim myPenLineColorExtd As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            myPenLineColorExtd.Dispose() : myPenLineColorExtd = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then myPenLineColorExtd.Dispose() : myPenLineColorExtd = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then myPenLineColorExtd.Dispose() : myPenLineColorExtd = New Pen(Color.Blue, 1)
        End If
        Dim myPenLineColor1 As New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            myPenLineColor1.Dispose() : myPenLineColor1 = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then myPenLineColor1.Dispose() : myPenLineColor1 = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then myPenLineColor1.Dispose() : myPenLineColor1 = New Pen(Color.Blue, 1)
        End If
        ' myPenLineColor1d draws the involute flanks of every tooth and the segments read from the
        ' Matrix files.
        Dim myPenLineColor1d As New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            myPenLineColor1d.Dispose() : myPenLineColor1d = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then myPenLineColor1d.Dispose() : myPenLineColor1d = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then myPenLineColor1d.Dispose() : myPenLineColor1d = New Pen(Color.Blue, 1)
        End If
        ' myPenLineColor2 draws the full circle at DIG3.
        Dim myPenLineColor2 As New Pen(Color.LightBlue, 2)
        If Preview.CheckBox5.Checked = True Then
            myPenLineColor2.Dispose() : myPenLineColor2 = New Pen(Color.LightBlue, 2)
        Else
            If RODAG3 = 1 Then myPenLineColor2.Dispose() : myPenLineColor2 = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then myPenLineColor2.Dispose() : myPenLineColor2 = New Pen(Color.Blue, 1)
        End If
        ' myPenLineColor3 stays light green whatever RODAG3 is, and it only draws the DBG3 circle
        ' enabled by CheckBox9.
        Dim myPenLineColor3 As New Pen(Color.LightGreen, 1)
        Dim myPenLineColor4 As New Pen(Color.Green, 1)
        If RODAG3 = 1 Then myPenLineColor4.Dispose() : myPenLineColor4 = New Pen(Color.Green, 1)
        If RODAG3 = 2 Then myPenLineColor4.Dispose() : myPenLineColor4 = New Pen(Color.Blue, 1)
        ' Both RODAG3 branches replace this pen with an identical black pen, so QQ circles are
        ' black in every case.
        Dim myPenLineColorQQ As New Pen(Color.Black, 1)
        If RODAG3 = 1 Then myPenLineColorQQ.Dispose() : myPenLineColorQQ = New Pen(Color.Black, 1)
        If RODAG3 = 2 Then myPenLineColorQQ.Dispose() : myPenLineColorQQ = New Pen(Color.Black, 1)

        ' The flank is sampled in np equal steps, using indices 0 to np. The clamping branch in
        ' the flank loop writes index 100 directly, so np and the size of
        ' XF1escalaPRE/YF1escalaPRE must stay in step with that literal.
        np = 100
        ' CSng throws InvalidCastException if a box holds text that is not a number, which ends
        ' the redraw before anything is drawn.
        DXform = CSng(Preview.DXformc.Text)
        DYform = CSng(Preview.DYformc.Text)
        escform = CSng(Preview.escformc.Text)
        '   **** mudanca de  FatorAjEsc
        FatorAjEsc = CSng(Preview.FatorAjEscc.Text)
        ' escformdes converts model units to pixels, and every coordinate and size below is
        ' multiplied by it. For example, escform 4 and FatorAjEsc 1.5 give 6 pixels per unit.
        escformdes = escform * FatorAjEsc
        '**************************
        ReDim myPoints(np), myPointsX(np), myPX(np), myPY(np)
        ' ANG_x1ME is a horizontal pixel shift added to every x coordinate. It becomes non-zero
        ' only for RODAG3 = 2 with Monta_CkBox8 ticked.
        Dim ANG_x1ME As Single

        ANG_x1ME = 0
        ' deslangprev is a rotation offset in degrees, either 0 or 180/ZG3, which is half of the
        ' angular pitch 360/ZG3 (ZG3 = 20 gives 9°). For RODAG3 = 1, a PrevInvoyn of 1 overrides
        ' the choice made from Internayes.
        If RODAG3 = 1 Then
            If Internayes = 1 Then deslangprev = 0 Else deslangprev = (180 / ZG3)
            If PrevInvoyn = 1 Then
                If PrevInvoVao = 1 Then deslangprev = (180 / ZG3) Else deslangprev = 0
            End If
        End If
        If RODAG3 = 2 Then
            If Preview.Monta_CkBox8.Checked = True Then
                ANG_x1ME = ECReal * escformdes
                ' ZG3/2 differs from Int(ZG3/2) only for odd ZG3 (21/2 = 10.5 against 10). So with
                ' Internayes = 2, odd ZG3 gets offset 0 and even ZG3 gets half a pitch.
                If Internayes = 2 Then
                    If (ZG3 / 2 <> Int((ZG3 / 2))) Then deslangprev = 0 Else deslangprev = (180 / ZG3)
                Else
                    deslangprev = (180 / ZG3)
                End If
            Else        '  sem_monta
                ANG_x1ME = 0
                ' Without Monta_CkBox8 the parity rule is the reverse of the case above: odd ZG3
                ' gets half a pitch and even ZG3 gets 0.
                If (ZG3 / 2 <> Int(ZG3 / 2)) Then deslangprev = (180 / ZG3) Else deslangprev = 0
            End If
        End If

        If Preview.Monta_CkBox8.Checked = True Then
            If Preview.CheckBox2.Checked = True Then
                ' This moves the RODAG3 = 1 centre left by half of ECReal*escformdes, while
                ' ANG_x1ME moves RODAG3 = 2 right by the full amount. For example, ECReal 40 and
                ' escformdes 5 put the centres at x 200 and 400, one on each side of 300, before
                ' DXform is added.
                centroformxpr = 300 - ((ECReal / 2) * escformdes)
            End If
        End If

        Dim myx(np), myy(np) As Single
        Dim por1, por2 As Double
        Dim fi1, fi3 As Double
        Dim FD, FDD As Double
        Dim ANG_x1SSD(), ANG_x2SSD() As Single
        ReDim ANG_x1SSD(np), ANG_x2SSD(np)
        ' resolucao do problema de x1 dente
        myPX(0) = DEG3
        por1 = DBG3 / myPX(0)
        fi1 = Math.Acos(por1)
        por2 = Math.Tan(fi1) - fi1
        ' fi3 scales the tangent of AHRADG3 by d/DPG3, so fi3 equals AHRADG3 at d = DPG3 and grows
        ' with d.
        fi3 = Math.Atan(Math.Tan(AHRADG3) * (myPX(0) / DPG3))
        FDD = Math.Tan(fi3) - fi3


        ' FD is a half angle in radians: π/(2·ZG3) + 2·XG3·tan(Alfarad)/ZG3 + evoapf − por2. It
        ' shrinks as d grows because por2 grows. With ZG3 = 20, XG3 = 0 and evoapf = por2, FD =
        ' π/40 ≈ 0.0785.
        FD = ((Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2)) + evoapf - por2
        ' x is (d/2)·cos FD. y is (d/2)·sin(FD·cos³fi3)/cos²fi3/cos(AHRADG3). When AHRADG3 is 0,
        ' fi3 is 0 and y reduces to (d/2)·sin FD, so the point lies on the circle of diameter d.
        ANG_x1SSD(0) = (myPX(0) * ((Math.Sin(FD * (Math.Cos(fi3)) ^ 3) / (Math.Cos(fi3)) ^ 2) / 2) / Math.Cos(AHRADG3))
        ANG_x2SSD(0) = (myPX(0) * Math.Cos(FD) / 2)
        ANG_DiaEXTrad = FD
        ' CheckBox6 shifts y by half of FE1 or FE2. The arc half-angle is moved by asin(half-width
        ' / radius) so the outer arcs end where the shifted flank meets DEG3. Asin returns NaN if
        ' the half-width exceeds DEG3/2.
        If Preview.CheckBox6.Checked = True Then
            If RODAG3 = 1 Then
                If Internayes = 1 Then
                    ANG_x1SSD(0) = ANG_x1SSD(0) - (FE1 / 2)
                    ANG_DiaEXTrad = FD - (Math.Asin((FE1 / 2) / (DEG3 / 2)))
                Else
                    ANG_x1SSD(0) = ANG_x1SSD(0) + (FE1 / 2)
                    ANG_DiaEXTrad = FD + (Math.Asin((FE1 / 2) / (DEG3 / 2)))
                End If
            End If
            If RODAG3 = 2 Then
                ANG_x1SSD(0) = ANG_x1SSD(0) - (FE2 / 2)
                ANG_DiaEXTrad = FD - (Math.Asin((FE2 / 2) / (DEG3 / 2)))
            End If
        End If
        myx(0) = ANG_x2SSD(0) * escformdes
        myy(0) = ANG_x1SSD(0) * escformdes
        ' PX_DiaEXT and PY_DiaEXT keep the scaled outer-diameter point in module variables, and
        ' ANG_DiaEXT converts the half-angle to degrees for DrawArc.
        PX_DiaEXT = myx(0)
        PY_DiaEXT = myy(0)
        ANG_DiaEXT = ANG_DiaEXTrad * 180 / (Math.PI)

        If Preview.Evoinfinta6.Checked = False Then
        Else
            ' DEG3 is enlarged by 2·MG3 only for the flank sampling that follows and is restored
            ' before the circles are drawn. Until then, anything reading the module-level DEG3
            ' sees the enlarged value.
            DEG3 = (DEG3 + (2 * MG3))
        End If

        ' fim da resolucao do problema de x1
        myPX(0) = DEG3
        Dim dpist1 As Double
        ' Step between sampled diameters: for example, DEG3 50 and DIG3 40 give 0.1, so step i1
        ' samples 50 − 0.1·i1 and step 100 lands on DIG3.
        dpist1 = (DEG3 - DIG3) / (np)

        por1 = DBG3 / myPX(0)
        fi1 = Math.Acos(por1)
        por2 = Math.Tan(fi1) - fi1
        fi3 = Math.Atan(Math.Tan(AHRADG3) * (myPX(0) / DPG3))
        FDD = Math.Tan(fi3) - fi3

        FD = ((Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2)) + evoapf - por2
        ANG_x1SSD(0) = (myPX(0) * ((Math.Sin(FD * (Math.Cos(fi3)) ^ 3) / (Math.Cos(fi3)) ^ 2) / 2) / Math.Cos(AHRADG3))
        ANG_x2SSD(0) = (myPX(0) * Math.Cos(FD) / 2)

        If Preview.CheckBox6.Checked = True Then
            If RODAG3 = 1 Then
                If Internayes = 1 Then ANG_x1SSD(0) = ANG_x1SSD(0) - (FE1 / 2) Else ANG_x1SSD(0) = ANG_x1SSD(0) + (FE1 / 2)
            End If
            If RODAG3 = 2 Then
                ANG_x1SSD(0) = ANG_x1SSD(0) - (FE2 / 2)

            End If
        End If

        myx(0) = ANG_x2SSD(0) * escformdes
        myy(0) = ANG_x1SSD(0) * escformdes
        Dim i1 As Integer
        ' Math.Acos needs DBG3/d ≤ 1, so diameters below DBG3 are clamped to DBG3 and the loop
        ' stops there. With the numbers above and DBG3 45, ignoring rounding, steps 1 to 50 run
        ' unclamped. Step 51 (44.9) is clamped to 45 and ends the loop.
        For i1 = 1 To np
            myPX(i1) = myPX(0) - (dpist1 * (i1))
            If myPX(i1) < DBG3 Then
                myPX(i1) = DBG3 : np1 = 1 : transp8 = np1
            Else : np1 = 0
                transp7 = i1
            End If
            por1 = DBG3 / myPX(i1)
            fi1 = Math.Acos(por1)
            por2 = Math.Tan(fi1) - fi1
            fi3 = Math.Atan(Math.Tan(AHRADG3) * (myPX(i1) / DPG3))
            FDD = Math.Tan(fi3) - fi3
            FD = ((Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2)) + evoapf - por2
            ANG_x1SSD(i1) = (myPX(i1) * ((Math.Sin(FD * (Math.Cos(fi3)) ^ 3) / (Math.Cos(fi3)) ^ 2) / 2) / Math.Cos(AHRADG3))
            ANG_x2SSD(i1) = (myPX(i1) * Math.Cos(FD) / 2)

            If Preview.CheckBox6.Checked = True Then
                If RODAG3 = 1 Then
                    If Internayes = 1 Then ANG_x1SSD(i1) = ANG_x1SSD(i1) - (FE1 / 2) Else ANG_x1SSD(i1) = ANG_x1SSD(i1) + (FE1 / 2)
                End If
                If RODAG3 = 2 Then
                    ANG_x1SSD(i1) = ANG_x1SSD(i1) - (FE2 / 2)
                End If
            End If

            myx(i1) = ANG_x2SSD(i1) * escformdes
            myy(i1) = ANG_x1SSD(i1) * escformdes
            ' XF1escalaPRE/YF1escalaPRE keep the scaled, unrotated flank for the tooth loop. The
            ' loop fills indices 1 up to the last step, and the clamping branch also writes index
            ' 100.
            XF1escalaPRE(i1) = myx(i1)
            YF1escalaPRE(i1) = myy(i1)
            ' transp8 has just been set to np1, which is 1, so the Else part runs. It puts a point
            ' on DIG3 at the angle of the previous point, stored at index 100. It saves that
            ' previous point (the last one above DBG3) in transp11/12 and the DIG3 point in
            ' transp13/14, for the straight root segment. Setting transp7 = i1 lets the tooth loop
            ' include the clamped DBG3 point.
            If np1 = 1 Then
                If transp8 = 3 Then
                Else
                    Dim fi0 As Single
                    fi0 = Math.Atan(ANG_x1SSD(i1 - 1) / ANG_x2SSD(i1 - 1))
                    myy(100) = ((DIG3 / 2) * Math.Sin(fi0)) * escformdes
                    myx(100) = ((DIG3 / 2) * Math.Cos(fi0)) * escformdes
                    XF1escalaPRE(100) = myx(100)
                    YF1escalaPRE(100) = myy(100)
                    transp7 = i1
                    transp11 = XF1escalaPRE(i1 - 1)
                    transp12 = YF1escalaPRE(i1 - 1)
                    transp13 = XF1escalaPRE(100)
                    transp14 = YF1escalaPRE(100)

                End If
                ' After this exit np1 stays 1. If the loop ran all 100 steps, np1 is left at 0
                ' from the last unclamped step and transp7 is 100.
                Exit For
            End If
        Next i1


        '   **** desenhar circulo do Dia Externo
        Dim FR_DiaEXT As System.Drawing.Rectangle
        If Preview.Evoinfinta6.Checked = False Then
        Else
            DEG3 = (DEG3 - (2 * MG3))
        End If
        ' System.Drawing.Rectangle has Integer fields, so these Single results are rounded to
        ' whole pixels. DrawLine calls take Single values and are not rounded. The rectangle is
        ' the bounding box of the DEG3 circle centred at (centroformxpr + DXform + ANG_x1ME,
        ' centroformypr + DYform).
        FR_DiaEXT.X = (-DEG3 / 2 * escformdes) + centroformxpr + DXform + ANG_x1ME
        FR_DiaEXT.Y = (-DEG3 / 2 * escformdes) + centroformypr + DYform
        FR_DiaEXT.Width = DEG3 * escformdes
        FR_DiaEXT.Height = DEG3 * escformdes
        Dim ddd, ABC123 As Single
        ' With none of its inputs changed since the earlier block, this gives the same deslangprev
        ' as before. For RODAG3 = 2 the earlier value is used unchanged.
        If RODAG3 = 1 Then
            If Internayes = 1 Then deslangprev = 0 Else deslangprev = (180 / ZG3)
            If PrevInvoyn = 1 Then
                If PrevInvoVao = 1 Then deslangprev = (180 / ZG3) Else deslangprev = 0
            End If
            ddd = CSng(deslangprev)
            ' Each arc spans from −ANG_DiaEXT to +ANG_DiaEXT around its tooth, shifted by ddd. For
            ' ZG3 = 20, ANG_DiaEXT 5° and ddd 9°, the arcs run 4°–14°, 22°–32°, and so on every
            ' 18°.
            myGraphicsr2.DrawArc(myPenLineColorExtd, FR_DiaEXT, (-1 * ANG_DiaEXT) + ddd, 2 * ANG_DiaEXT)
            Dim Z_EXT As Single
            Z_EXT = CSng(ZG3)
            ' The arc before this loop plus Z_EXT − 1 more gives one arc per position, ZG3 in
            ' total.
            For ABC123 = 1 To Z_EXT - 1
                myGraphicsr2.DrawArc(myPenLineColorExtd, FR_DiaEXT, (-1 * ANG_DiaEXT) + CSng((360 / (Z_EXT)) * ABC123) + ddd, 2 * ANG_DiaEXT)
            Next ABC123
        End If

        If RODAG3 = 2 Then
            ddd = CSng(deslangprev)
            Dim Z_EXT2 As Single
            Z_EXT2 = CSng(ZG3)
            ' RODAG3 = 2 adds 180° to every arc, matching the +180 in the tooth rotation angle.
            myGraphicsr2.DrawArc(myPenLineColorExtd, FR_DiaEXT, (-1 * ANG_DiaEXT) + 180 + ddd, 2 * ANG_DiaEXT)
            For ABC123 = 1 To Z_EXT2 - 1
                myGraphicsr2.DrawArc(myPenLineColorExtd, FR_DiaEXT, (-1 * ANG_DiaEXT) + CSng((360 / (Z_EXT2)) * ABC123) + 180 + ddd, 2 * ANG_DiaEXT)
            Next ABC123
        End If

        Dim FR_DiaINT As System.Drawing.Rectangle
        FR_DiaINT.X = (-DIG3 / 2 * escformdes) + centroformxpr + DXform + ANG_x1ME
        FR_DiaINT.Y = (-DIG3 / 2 * escformdes) + centroformypr + DYform
        FR_DiaINT.Width = DIG3 * escformdes
        FR_DiaINT.Height = DIG3 * escformdes
        myGraphicsr2.DrawArc(myPenLineColor2, FR_DiaINT, 0, 360)

        '  **** Desenha circulo QQ
        If RODAG3 = 1 Then
            ' The QQ diameter comes from the text box; CDbl throws on non-numeric text. The circle
            ' shares the same centre as the others.
            If Preview.DiaQQck1.Checked = True Then
                Dim FRQQ As System.Drawing.Rectangle
                Dim DIAQQ As Double
                DIAQQ = CDbl(Preview.DiaQQc1.Text)
                FRQQ.X = ((-DIAQQ / 2) * escformdes) + centroformxpr + DXform + ANG_x1ME
                FRQQ.Y = ((-DIAQQ / 2) * escformdes) + centroformypr + DYform
                FRQQ.Width = DIAQQ * escformdes
                FRQQ.Height = DIAQQ * escformdes
                myGraphicsr2.DrawArc(myPenLineColorQQ, FRQQ, 0, 360)
            End If
        End If
        If RODAG3 = 2 Then
            If Preview.DiaQQck2.Checked = True Then
                Dim FRQQ2 As System.Drawing.Rectangle
                Dim DIAQQ2 As Double
                DIAQQ2 = CDbl(Preview.DiaQQc2.Text)
                FRQQ2.X = ((-DIAQQ2 / 2) * escformdes) + centroformxpr + DXform + ANG_x1ME
                FRQQ2.Y = ((-DIAQQ2 / 2) * escformdes) + centroformypr + DYform
                FRQQ2.Width = DIAQQ2 * escformdes
                FRQQ2.Height = DIAQQ2 * escformdes
                myGraphicsr2.DrawArc(myPenLineColorQQ, FRQQ2, 0, 360)
            End If
        End If
        '******************************************
        If Preview.CheckBox9.Checked = True Then
            Dim FR_DiaBASE As System.Drawing.Rectangle
            ' The DBG3 circle reuses FR_DiaINT's rectangle. Its bounds are overwritten only after
            ' the DIG3 circle has already been drawn with them.
            FR_DiaINT.X = (-DBG3 / 2 * escformdes) + centroformxpr + DXform + ANG_x1ME
            FR_DiaINT.Y = (-DBG3 / 2 * escformdes) + centroformypr + DYform
            FR_DiaINT.Width = DBG3 * escformdes
            FR_DiaINT.Height = DBG3 * escformdes
            myGraphicsr2.DrawArc(myPenLineColor3, FR_DiaINT, 0, 360)
        End If
        ' ************************************************************************
        Dim ABC1234 As Double

        ' For each of the ZG3 positions, every stored flank point is placed in x1a0/y1a0 with
        ' angle angrot, and Gira_pontos_1 is called. The result is read back from x1af/y1af. The
        ' points are already scaled, so these values are pixel offsets from the centre. The angle
        ' steps by −360/ZG3 per tooth plus deslangprev, and RODAG3 = 2 adds 180°.
        For ABC1234 = 1 To ZG3                  ' **** desenha todos os dentes da roda
            ' ***** lança Transp6
            transp6 = ABC1234
            For C1 As Double = 1 To transp7

                ' ***** lança Transp9
                transp9 = C1

                ' ****   pontos de intersecção das rotacoes XF1escalaPRE(i1), YF1escalaPRE(i1)
                x1a0 = XF1escalaPRE(C1)
                y1a0 = YF1escalaPRE(C1)
                If RODAG3 = 1 Then angrot = ((-360 / ZG3) * (ABC1234)) + deslangprev + 0
                If RODAG3 = 2 Then angrot = ((-360 / ZG3) * (ABC1234)) + deslangprev + 180
                Gira_pontos_1()
                myx(C1) = x1af
                myy(C1) = y1af
                myPX(C1) = myx(C1)  '** leva os pontos da rotacao em myPX e myPy 
                myPY(C1) = myy(C1)

                ' Segments start at the second point. Each one is drawn twice, the second copy
                ' with y negated, which is its mirror image across the horizontal line through the
                ' centre.
                If C1 >= 2 Then
                    myGraphicsr2.DrawLine(myPenLineColor1d, myPX(C1 - 1) + centroformxpr + DXform + ANG_x1ME, myPY(C1 - 1) + centroformypr + DYform, myPX(C1) + centroformxpr + DXform + ANG_x1ME, myPY(C1) + centroformypr + DYform)
                    myGraphicsr2.DrawLine(myPenLineColor1d, myPX(C1 - 1) + centroformxpr + DXform + ANG_x1ME, -1 * myPY(C1 - 1) + centroformypr + DYform, myPX(C1) + centroformxpr + DXform + ANG_x1ME, -1 * myPY(C1) + centroformypr + DYform)
                End If
            Next C1

            '   '******************************************+++++++++++++++++++++++++++++++++++
            If DIG3 < DBG3 Then
                If Preview.CheckBox7.Checked = False Then
                    x1a0 = transp11
                    y1a0 = transp12
                    If RODAG3 = 1 Then angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 0
                    If RODAG3 = 2 Then angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 180
                    Gira_pontos_1()

                    transp15 = x1af
                    transp16 = y1af

                    x1a0 = transp13
                    y1a0 = transp14
                    If RODAG3 = 1 Then angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 0
                    If RODAG3 = 2 Then angrot = ((-360 / ZG3) * (transp6)) + deslangprev + 180
                    Gira_pontos_1()

                    transp17 = x1af
                    transp18 = y1af
                    myGraphicsr2.DrawLine(myPenLineColorExtd, transp15 + centroformxpr + DXform + ANG_x1ME, transp16 + centroformypr + DYform, transp17 + centroformxpr + DXform + ANG_x1ME, transp18 + centroformypr + DYform)
                    myGraphicsr2.DrawLine(myPenLineColorExtd, transp15 + centroformxpr + DXform + ANG_x1ME, (-1 * transp16) + centroformypr + DYform, transp17 + centroformxpr + DXform + ANG_x1ME, (-1 * transp18) + centroformypr + DYform)
                End If
            End If
        Next ABC1234


        '   *************************++++++++++********************+++++++++++++++++
        If (Internayes = 2) And (RODAG3 = 1) Then

        Else
            '*************** RPG > 0  ************

            ' *************DESENHA  OS ARCOS DO RAIO DE PONTA ****************** '


            If Preview.CheckBox7.Checked = True Then

                ' The 30-point curve is used only when the flank stopped at DBG3 and the gap
                ' between DBG3 and DIG3 radii exceeds RPG3. For example, DBG3 45, DIG3 40 and RPG3
                ' 1 give a gap of 2.5, so the curve is used. Otherwise arcs are drawn.
                If np1 = 1 Then ' ***   inicia a rotina dos RPG
                    If ((DBG3 - DIG3) / 2 > RPG3) Then
                        Dim MODULO_RPG, Z_RPG, DP_RPG, DI_RPG, DB_RPG As Double
                        Dim alfa_rad, Betarad As Double
                        Dim Ds, DPR As Double
                        Dim RAIO_DEV, DL, ALFA_D, EEV_DD, DIST_DC, ABERTURA As Double
                        Dim RAIO_DEV_PRINCIPAL, ANG_CORRIGIDO, ANG_PASSO_ARCO, ANG_INIC, ANG_DENTE As Double
                        Dim XMER_RPG(30), YMER_RPG(30), XESC_MER_RPG(30), YESC_MER_RPG(30) As Double
                        Dim DIST_CIRC(30) As Double
                        Dim COEF_LOG As Double
                        Dim lin_rp As String = ""

                        MODULO_RPG = Mn
                        Z_RPG = ZG3
                        DP_RPG = DPG3
                        DI_RPG = DIG3
                        DB_RPG = DBG3
                        alfa_rad = Alfa                                         '  em graus
                        Betarad = Beta
                        Ds = SSoG3
                        DPR = RPG3                  '  raio de ponta do dente da cremalheira
                        ' Ds is reduced by the same FE1 or FE2 that CheckBox6 applied to the
                        ' flank.
                        If Preview.CheckBox6.Checked = True Then
                            If RODAG3 = 1 Then
                                Ds = Ds - FE1
                            End If

                            If RODAG3 = 2 Then
                                Ds = Ds - FE2
                            End If

                        End If

                        ' Only elements 1 and 30 of DIST_CIRC are set. Their difference is cut
                        ' into 30 equal steps, and radii are taken from one step below
                        ' DIST_CIRC(1) down to DIST_CIRC(30). For example, 22.5 and 21 give a step
                        ' of 0.05 and radii 22.45, 22.40, … 21.0.
                        DIST_CIRC(1) = (DB_RPG / 2)               ' DEV  
                        DIST_CIRC(30) = (DI_RPG / 2) + DPR
                        Dim COEF_ANG_X_MM_Do_ARCO As Double = ((DIST_CIRC(1) - DIST_CIRC(30))) / 30

                        RAIO_DEV = DIST_CIRC(1) - COEF_ANG_X_MM_Do_ARCO
                        COEF_LOG = (Math.Log((DIST_CIRC(1) - DIST_CIRC(30)) + 1)) / (29)

                        For i6 As Integer = 1 To 30
                            ' DP_RPG/2 − DL simplifies to DI_RPG/2 + DPR, which is DIST_CIRC(30).
                            ' Keeping RAIO_DEV at or above it keeps the Acos argument at most 1
                            ' and the Sqrt argument non-negative; without the clamp, rounding on
                            ' the last step could give NaN.
                            If RAIO_DEV < DIST_CIRC(30) Then RAIO_DEV = DIST_CIRC(30)

                            '   **************  recalcula Eevo DE do DENTE
                            '************calculo de EEvo DD ************
                            DL = ((DP_RPG / 2) - (DI_RPG / 2)) - DPR                              ' Calculo de DL
                            ALFA_D = Math.Acos(((DP_RPG / 2) - DL) / RAIO_DEV)
                            EEV_DD = DL * Math.Tan(ALFA_D) / (DP_RPG / 2) - Math.Tan(ALFA_D) + ALFA_D    ' calculo de Eev DD
                            DIST_DC = Math.Sqrt((RAIO_DEV ^ 2) - ((DP_RPG / 2) - DL) ^ 2)                   ' este é dc "dist do pe grande ao centro"
                            ABERTURA = Math.Atan(((DP_RPG / 2) - DL - (RAIO_DEV ^ 2 / (DP_RPG / 2))) / DIST_DC)                   ' '  calcula a abertura principal com o compasso
                            RAIO_DEV_PRINCIPAL = Math.Sqrt(RAIO_DEV ^ 2 + DPR * (DPR - (2 * RAIO_DEV) * Math.Sin(ABERTURA))) ' CORRECAO DOS RAIOS A SER MEDIDOS
                            ANG_CORRIGIDO = Math.Atan(Math.Cos(ABERTURA) / ((RAIO_DEV / DPR) - Math.Sin(ABERTURA))) + EEV_DD
                            ANG_PASSO_ARCO = (DP_RPG * Math.PI / Z_RPG) - Ds ' RECALCULO DO COMPRIMENTO DO dente
                            ANG_INIC = (ANG_PASSO_ARCO / 2) - (((DP_RPG / 2) - (DI_RPG / 2)) * Math.Tan(alfa_rad * Math.PI / 180)) - Math.Tan((Math.PI / 4) - Math.PI / 2 * Math.Tan(alfa_rad * Math.PI / 180) / Math.PI) * DPR
                            ' The 180/π and π/180 factors cancel, so ANG_DENTE is in radians as
                            ' Math.Sin and Math.Cos expect.
                            ANG_DENTE = (180 / Math.PI) * (Math.PI / Z_RPG - ANG_INIC / (DP_RPG / 2) - ANG_CORRIGIDO) * Math.PI / 180
                            '*******************************************
                            YMER_RPG(i6) = RAIO_DEV_PRINCIPAL * Math.Sin(ANG_DENTE) / Math.Cos(AHRADG3) * escformdes
                            XMER_RPG(i6) = RAIO_DEV_PRINCIPAL * Math.Cos(ANG_DENTE) * escformdes
                            lin_rp = lin_rp + CStr(XMER_RPG(i6)) + "," + CStr(YMER_RPG(i6)) + System.Environment.NewLine
                            '****************************************************************************************
                            If i6 = 1 Then
                                transp15 = transp11
                                transp16 = -1 * transp12
                            Else

                                transp15 = XMER_RPG(i6 - 1)
                                transp16 = (-1 * YMER_RPG(i6 - 1))
                            End If
                            transp17 = XMER_RPG(i6)
                            transp18 = (-1 * YMER_RPG(i6))
                            X1troc(i6 + 1) = transp17
                            Y1troc(i6 + 1) = (-1 * transp18)
                            ' *************************************************************************** **************'
                            RAIO_DEV = RAIO_DEV - COEF_ANG_X_MM_Do_ARCO
                        Next i6
                        X1troc(1) = transp11
                        Y1troc(1) = transp12
                        Dim ABC As String = " "
                        Dim ABC1 As String = " "
                        Dim ABCL As String = " "
                        Dim K9 As Double
                        ' Each position K9 from 0 to ZG3 moves all 31 points twice, once as stored
                        ' and once with y negated. The results are written to indices 51–81 and
                        ' 101–131, so X1troc and Y1troc must hold at least 132 elements.
                        For K9 = 0 To ZG3
                            For i6 As Integer = 1 To (30 + 1)
                                x1a0 = X1troc(i6)
                                y1a0 = (1 * Y1troc(i6))
                                If RODAG3 = 1 Then angrot = ((-360 / ZG3) * (K9)) + deslangprev + 0
                                If RODAG3 = 2 Then angrot = ((-360 / ZG3) * (K9)) + deslangprev + 180
                                Gira_pontos_1()
                                X1troc(50 + i6) = x1af
                                Y1troc(50 + i6) = y1af

                                x1a0 = 1 * X1troc(i6)
                                y1a0 = (-1 * Y1troc(i6))
                                If RODAG3 = 1 Then angrot = ((-360 / ZG3) * (K9)) + deslangprev + 0
                                If RODAG3 = 2 Then angrot = ((-360 / ZG3) * (K9)) + deslangprev + 180
                                Gira_pontos_1()
                                X1troc(100 + i6) = x1af
                                Y1troc(100 + i6) = y1af
                                ABCL = ABCL + "ponto: " + CStr(i6) + " x50 = " + CStr(X1troc(50 + i6)) + " , y50 = " + CStr(Y1troc(50 + i6)) + " x100 = " + CStr(X1troc(100 + i6)) + " , y100 = " + CStr(Y1troc(100 + i6)) + System.Environment.NewLine
                            Next i6
                            ABCL = " "

                            ' The 30 segments join 31 consecutive points of each copy; screen y is
                            ' the negated stored y plus the centre offset.
                            For i6 As Integer = 1 To (30)
                                myGraphicsr2.DrawLine(myPenLineColorExt, CSng(X1troc(50 + i6) + centroformxpr + DXform + ANG_x1ME), CSng((-1 * (Y1troc(50 + i6))) + centroformypr + DYform), CSng(X1troc(50 + i6 + 1) + centroformxpr + DXform + ANG_x1ME), CSng((-1 * (Y1troc(50 + i6 + 1))) + centroformypr + DYform))
                                myGraphicsr2.DrawLine(myPenLineColorExt, CSng(X1troc(100 + i6) + centroformxpr + DXform + ANG_x1ME), CSng((-1 * (Y1troc(100 + i6))) + centroformypr + DYform), CSng(X1troc(100 + i6 + 1) + centroformxpr + DXform + ANG_x1ME), CSng((-1 * (Y1troc(100 + i6 + 1))) + centroformypr + DYform))
                            Next i6
                        Next K9
                    Else
                        ' Arc fallback: the fillet circle's centre lies at DIG3/2 + RPG3 from the
                        ' gear centre. The Sqrt needs that distance to be at least DBG3/2;
                        ' otherwise RAIO_GRANDE_RPG is NaN.
                        Dim DIST_PARA_OS_ARCOS As Double
                        Dim RAIO_GRANDE_RPG As Double
                        Dim RAIO_LIMITE, RAIO_ESTP, ANG_RE, ANG_ESF_V, ANG_ESF_H As Double
                        '
                        DIST_PARA_OS_ARCOS = ((DIG3 / 2) + RPG3)
                        RAIO_GRANDE_RPG = Math.Sqrt((DIST_PARA_OS_ARCOS ^ 2) - ((DBG3 / 2) ^ 2))

                        RAIO_LIMITE = RAIO_GRANDE_RPG - RPG3
                        RAIO_ESTP = Math.Atan(RAIO_LIMITE / (DBG3 / 2))

                        ' ANG_RE is a radius and ANG_ESF_V is the matching diameter. The flank
                        ' formulas are evaluated at that diameter to find where the fillet joins.
                        ANG_RE = Math.Sqrt(RAIO_LIMITE ^ 2 + (DBG3 / 2) ^ 2)
                        ANG_ESF_V = ANG_RE * 2
                        '  **************************************** INICIO DO CALCULO DE ANG_ESF_H*************************************************************
                        Dim por01, fi01, por21, por41, por31 As Double
                        Dim FD1 As Double
                        Dim ANG_x1SSD1, ANG_x2SSD1 As Double
                        por01 = (DBG3) / ANG_ESF_V
                        fi01 = Math.Acos(por01)
                        por21 = Math.Tan(fi01) - fi01

                        ' Here the helix term is built from Betarad, while the y value below is
                        ' still divided by cos(AHRADG3).
                        por31 = Math.Atan(Math.Tan(Betarad) * (ANG_ESF_V / DPG3))                    ' entrar com beta da macho

                        por41 = Math.Tan(por31) - por31

                        FD1 = ((Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2)) + evoapf - por21

                        ANG_x1SSD1 = (ANG_ESF_V * ((Math.Sin(FD1 * (Math.Cos(por31)) ^ 3) / (Math.Cos(por31)) ^ 2) / 2) / Math.Cos(AHRADG3))
                        ANG_x2SSD1 = (ANG_ESF_V * Math.Cos(FD1) / 2)

                        If Preview.CheckBox6.Checked = True Then
                            If RODAG3 = 1 Then

                                ANG_x1SSD1 = ANG_x1SSD1 - (FE1 / 2)

                            End If

                            If RODAG3 = 2 Then
                                ANG_x1SSD1 = ANG_x1SSD1 - (FE2 / 2)

                            End If

                        End If


                        ANG_ESF_H = Math.Atan(ANG_x2SSD1 / ANG_x1SSD1)



                        '  **********************************************************************************************************************************************
                        '*************** calcula o ponto de origem x5, y5
                        Dim X5, Y5, ABGN_INICIAL, ABGN_FINAL, ABGN_INICIAL2, ABGN_FINAL2 As Single
                        ' X5, Y5 is the fillet circle's centre, at distance RPG3 from the joining
                        ' flank point along the angle RAIO_ESTP − FD1.
                        X5 = (RPG3 * Math.Sin(RAIO_ESTP - FD1)) + ANG_x2SSD1
                        Y5 = (RPG3 * Math.Cos(RAIO_ESTP - FD1)) + ANG_x1SSD1

                        If RODAG3 = 2 Then
                            ' DrawArc takes a start and a sweep in degrees, measured clockwise
                            ' from the x axis. For FD1 = 0.05 rad (2.865°), the start is 182.865°
                            ' and the sweep is 90 − 5.73 = 84.27°. RODAG3 = 2 adds another 180° to
                            ' the start.
                            ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + 180
                            ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                            ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) + 180
                            ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                        Else
                            ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI)
                            ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                            ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI)
                            ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                        End If



                        '**************

                        '*************** DESENHA ARCO 1 e 2 MACHO VÃO


                        Dim FR_ARCO_mach As System.Drawing.Rectangle
                        FR_ARCO_mach.X = ((X5 - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                        FR_ARCO_mach.Y = ((Y5 - RPG3) * escformdes) + centroformypr + DYform
                        FR_ARCO_mach.Width = (2 * RPG3) * escformdes
                        FR_ARCO_mach.Height = (2 * RPG3) * escformdes
                        Dim FR_ARCO_mach1 As System.Drawing.Rectangle
                        FR_ARCO_mach1.X = ((X5 - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                        ' The mirrored box's top is −(Y5 + RPG3), which puts its centre at (X5,
                        ' −Y5).
                        FR_ARCO_mach1.Y = (-((Y5 + RPG3) * escformdes)) + centroformypr + DYform
                        FR_ARCO_mach1.Width = (2 * RPG3) * escformdes
                        FR_ARCO_mach1.Height = (2 * RPG3) * escformdes


                        myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach, ABGN_INICIAL, ABGN_FINAL)
                        myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach1, ABGN_INICIAL2, ABGN_FINAL2)

                        '*************** calcula os pontos para Desenho dos arcos

                        ' *************************************************************************** 
                        Dim FR_ARCO_mach11 As System.Drawing.Rectangle
                        Dim FR_ARCO_mach12 As System.Drawing.Rectangle

                        ' One arc is drawn per position. The start angle is advanced by the same
                        ' 360/ZG3·pcaa + deslangprev used to move the centre, so the arc keeps its
                        ' place relative to its tooth.
                        For pcaa As Double = 1 To ZG3
                            x1a0 = X5
                            y1a0 = Y5
                            If RODAG3 = 1 Then angrot = ((360 / ZG3) * (pcaa)) + deslangprev
                            If RODAG3 = 2 Then angrot = ((360 / ZG3) * (pcaa)) + deslangprev + 180
                            Gira_pontos_1()

                            FR_ARCO_mach11.X = ((x1af - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                            FR_ARCO_mach11.Y = ((y1af - RPG3) * escformdes) + centroformypr + DYform
                            FR_ARCO_mach11.Width = (2 * RPG3) * escformdes
                            FR_ARCO_mach11.Height = (2 * RPG3) * escformdes

                            If RODAG3 = 2 Then
                                ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + ((360 / ZG3) * (pcaa) + deslangprev) + 180
                                ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                            Else
                                ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + ((360 / ZG3) * (pcaa) + deslangprev)
                                ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                            End If


                            myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach11, ABGN_INICIAL, ABGN_FINAL)                ' DESENHA OS ARCOS do lado  + ANG_x1ME
                            '
                        Next pcaa
                        ' *************** FIM DO Desenhando os arcos do lado + ANG_x1ME
                        '*************  desenho do segundo dente dos arcos
                        For pa As Double = 1 To ZG3
                            x1a0 = X5
                            y1a0 = Y5
                            If RODAG3 = 1 Then angrot = ((360 / ZG3) * (pa)) + deslangprev
                            If RODAG3 = 2 Then angrot = ((360 / ZG3) * (pa)) + deslangprev + 180
                            Gira_pontos_1()


                            FR_ARCO_mach12.X = ((x1af - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                            ' For the mirrored arcs the centre's y is negated. The rotation is
                            ' subtracted from the start angle because mirroring across the
                            ' horizontal axis reverses the direction in which DrawArc angles run.
                            FR_ARCO_mach12.Y = (-(y1af + RPG3) * escformdes) + centroformypr + DYform
                            FR_ARCO_mach12.Width = (2 * RPG3) * escformdes
                            FR_ARCO_mach12.Height = (2 * RPG3) * escformdes


                            If RODAG3 = 2 Then
                                ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) - ((360 / ZG3) * (pa) + deslangprev) + 180
                                ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                            Else
                                ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) - ((360 / ZG3) * (pa) + deslangprev)
                                ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                            End If

                            myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach12, ABGN_INICIAL2, ABGN_FINAL2)                ' DESENHA OS ARCOS do lado  + ANG_x1ME
                            '
                        Next pa
                    End If
                Else
                    ' When the flank loop never reached DBG3 (np1 = 0), the fillet is always built
                    ' with the same arc construction as the fallback above.
                    Dim DIST_PARA_OS_ARCOS As Double
                    Dim RAIO_GRANDE_RPG As Double
                    Dim RAIO_LIMITE, RAIO_ESTP, ANG_RE, ANG_ESF_V, ANG_ESF_H As Double
                    '
                    DIST_PARA_OS_ARCOS = ((DIG3 / 2) + RPG3)
                    RAIO_GRANDE_RPG = Math.Sqrt((DIST_PARA_OS_ARCOS ^ 2) - ((DBG3 / 2) ^ 2))

                    RAIO_LIMITE = RAIO_GRANDE_RPG - RPG3
                    RAIO_ESTP = Math.Atan(RAIO_LIMITE / (DBG3 / 2))

                    ANG_RE = Math.Sqrt(RAIO_LIMITE ^ 2 + (DBG3 / 2) ^ 2)
                    ANG_ESF_V = ANG_RE * 2
                    '  **************************************** INICIO DO CALCULO DE ANG_ESF_H*************************************************************
                    Dim por01, fi01, por21, por41, por31 As Double
                    Dim FD1 As Double
                    Dim ANG_x1SSD1, ANG_x2SSD1 As Double
                    por01 = (DBG3) / ANG_ESF_V
                    fi01 = Math.Acos(por01)
                    por21 = Math.Tan(fi01) - fi01

                    por31 = Math.Atan(Math.Tan(Betarad) * (ANG_ESF_V / DPG3))                    ' entrar com beta da macho

                    por41 = Math.Tan(por31) - por31

                    FD1 = ((Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2)) + evoapf - por21

                    ANG_x1SSD1 = (ANG_ESF_V * ((Math.Sin(FD1 * (Math.Cos(por31)) ^ 3) / (Math.Cos(por31)) ^ 2) / 2) / Math.Cos(AHRADG3))
                    ANG_x2SSD1 = (ANG_ESF_V * Math.Cos(FD1) / 2)

                    If Preview.CheckBox6.Checked = True Then
                        If RODAG3 = 1 Then

                            ANG_x1SSD1 = ANG_x1SSD1 - (FE1 / 2)

                        End If

                        If RODAG3 = 2 Then
                            ANG_x1SSD1 = ANG_x1SSD1 - (FE2 / 2)

                        End If

                    End If


                    ANG_ESF_H = Math.Atan(ANG_x2SSD1 / ANG_x1SSD1)



                    '  **********************************************************************************************************************************************
                    '*************** calcula o ponto de origem x5, y5
                    Dim X5, Y5, ABGN_INICIAL, ABGN_FINAL, ABGN_INICIAL2, ABGN_FINAL2 As Single
                    X5 = (RPG3 * Math.Sin(RAIO_ESTP - FD1)) + ANG_x2SSD1
                    Y5 = (RPG3 * Math.Cos(RAIO_ESTP - FD1)) + ANG_x1SSD1

                    If RODAG3 = 2 Then
                        ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + 180
                        ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                        ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) + 180
                        ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                    Else
                        ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI)
                        ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                        ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI)
                        ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                    End If



                    '**************

                    Dim FR_ARCO_mach As System.Drawing.Rectangle
                    FR_ARCO_mach.X = ((X5 - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                    FR_ARCO_mach.Y = ((Y5 - RPG3) * escformdes) + centroformypr + DYform
                    FR_ARCO_mach.Width = (2 * RPG3) * escformdes
                    FR_ARCO_mach.Height = (2 * RPG3) * escformdes
                    Dim FR_ARCO_mach1 As System.Drawing.Rectangle
                    FR_ARCO_mach1.X = ((X5 - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                    FR_ARCO_mach1.Y = (-((Y5 + RPG3) * escformdes)) + centroformypr + DYform
                    FR_ARCO_mach1.Width = (2 * RPG3) * escformdes
                    FR_ARCO_mach1.Height = (2 * RPG3) * escformdes

                    '*************** calcula os pontos para Desenho dos arcos

                    ' *************************************************************************** 
                    Dim FR_ARCO_mach11 As System.Drawing.Rectangle
                    Dim FR_ARCO_mach12 As System.Drawing.Rectangle

                    For pcaa As Double = 1 To ZG3
                        x1a0 = X5
                        y1a0 = Y5
                        If RODAG3 = 1 Then angrot = ((360 / ZG3) * (pcaa)) + deslangprev
                        If RODAG3 = 2 Then angrot = ((360 / ZG3) * (pcaa)) + deslangprev + 180
                        Gira_pontos_1()

                        FR_ARCO_mach11.X = ((x1af - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                        FR_ARCO_mach11.Y = ((y1af - RPG3) * escformdes) + centroformypr + DYform
                        FR_ARCO_mach11.Width = (2 * RPG3) * escformdes
                        FR_ARCO_mach11.Height = (2 * RPG3) * escformdes

                        If RODAG3 = 2 Then
                            ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + ((360 / ZG3) * (pcaa) + deslangprev) + 180
                            ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                        Else
                            ABGN_INICIAL = 180 + (FD1 * 180 / Math.PI) + ((360 / ZG3) * (pcaa) + deslangprev)
                            ABGN_FINAL = 90 - (FD1 * 2 * 180 / Math.PI)
                        End If


                        myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach11, ABGN_INICIAL, ABGN_FINAL)                ' DESENHA OS ARCOS do lado  + ANG_x1ME
                        '
                    Next pcaa
                    ' *************** FIM DO Desenhando os arcos do lado + ANG_x1ME
                    '*************  desenho do segundo dente dos arcos
                    For pa As Double = 1 To ZG3
                        x1a0 = X5
                        y1a0 = Y5
                        If RODAG3 = 1 Then angrot = ((360 / ZG3) * (pa)) + deslangprev
                        If RODAG3 = 2 Then angrot = ((360 / ZG3) * (pa)) + deslangprev + 180
                        Gira_pontos_1()


                        FR_ARCO_mach12.X = ((x1af - RPG3) * escformdes) + centroformxpr + DXform + ANG_x1ME
                        FR_ARCO_mach12.Y = (-(y1af + RPG3) * escformdes) + centroformypr + DYform
                        FR_ARCO_mach12.Width = (2 * RPG3) * escformdes
                        FR_ARCO_mach12.Height = (2 * RPG3) * escformdes


                        If RODAG3 = 2 Then
                            ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) - ((360 / ZG3) * (pa) + deslangprev) + 180
                            ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                        Else
                            ABGN_INICIAL2 = 90 + (FD1 * 180 / Math.PI) - ((360 / ZG3) * (pa) + deslangprev)
                            ABGN_FINAL2 = 90 - (FD1 * 2 * 180 / Math.PI)
                        End If

                        myGraphicsr2.DrawArc(myPenLineColorExt, FR_ARCO_mach12, ABGN_INICIAL2, ABGN_FINAL2)                ' DESENHA OS ARCOS do lado  + ANG_x1ME
                        '
                    Next pa

                End If
            End If
        End If
        contag3 = 1
        '*************** DESENHA OS VÃOS PREVIEW  ********  dentado  

        If PrevInvoyn = 1 Then
            If PrevInvoVao = 1 Then
                Using FAfil As IO.StreamReader = IO.File.OpenText(caminho + "Matrix_vao.txt")
                    ' Each segment takes four lines: x1, y1, x2, y2 in model units, which are
                    ' scaled and offset like the other points but with y not negated. Peek is
                    ' checked only before the first line of each group of four.
                    While FAfil.Peek >= 0
                        transp20 = (FAfil.ReadLine)
                        transp21 = (FAfil.ReadLine)
                        transp22 = (FAfil.ReadLine)
                        transp23 = (FAfil.ReadLine)
                        myGraphicsr2.DrawLine(myPenLineColor1d, CSng((transp20 * escformdes) + centroformxpr + DXform + ANG_x1ME), CSng((transp21 * escformdes) + centroformypr + DYform), CSng((transp22 * escformdes) + centroformxpr + DXform + ANG_x1ME), CSng((transp23 * escformdes) + centroformypr + DYform))
                    End While
                End Using
            Else

                Using FAfil As IO.StreamReader = IO.File.OpenText(caminho + "Matrix_acab.txt")
                    While FAfil.Peek >= 0
                        transp20 = (FAfil.ReadLine)
                        transp21 = (FAfil.ReadLine)
                        transp22 = (FAfil.ReadLine)
                        transp23 = (FAfil.ReadLine)
                        myGraphicsr2.DrawLine(myPenLineColor1d, CSng((transp20 * escformdes) + centroformxpr + DXform + ANG_x1ME), CSng((transp21 * escformdes) + centroformypr + DYform), CSng((transp22 * escformdes) + centroformxpr + DXform + ANG_x1ME), CSng((transp23 * escformdes) + centroformypr + DYform))

                    End While
                End Using
            End If
        End If

        ' Every pen still held is disposed here, including the ones not used for drawing.
        myPenLineColorEvo.Dispose()
        myPenLineColorExt.Dispose()
        myPenLineColorExtd.Dispose()
        myPenLineColor1.Dispose()
        myPenLineColor1d.Dispose()
        myPenLineColor2.Dispose()
        myPenLineColor3.Dispose()
        myPenLineColor4.Dispose()
        myPenLineColorQQ.Dispose()

    End Sub


End Module
