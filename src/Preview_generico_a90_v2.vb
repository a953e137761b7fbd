''' <summary>
''' Draws a 2D gear preview onto the shared Graphics object myGraphicsr2. It reads the scale and
''' offsets from the Preview form and computes one tooth flank as up to 100 scaled points, walking
''' from the tip diameter DEG3 down toward the base diameter DBG3. Those points go into
''' XF1escalaPRE/YF1escalaPRE. It then draws each of the ZG3 teeth by setting x1a0, y1a0 and angrot,
''' calling Gira_pontos_1 and reading the result from x1af, y1af. Negating Y draws the opposite
''' flank as a mirror image. Below the flank it draws a radial line, a 30-point root curve or RPG3
''' arcs, and can overlay segments read from a text file. Most state is shared through module-level
''' globals such as transp6 to transp23, so the order of the steps matters.
''' </summary>
Module Preview_generico_a90_v2

    ''' <summary>
    ''' Needs the gear globals (RODAG3 = 1 or 2, ZG3, DEG3, DIG3, DBG3, DPG3, MG3, RPG3 and the
    ''' angles) and myGraphicsr2 to be set before it is called. It changes DEG3 temporarily and can
    ''' move centroformxpr permanently.
    ''' </summary>
    Public Sub Redesenha_preview_generico_a90_v31()

        Dim myPen As New Pen(Color.Green, 1) 'DEG3 rgd A Verde ok preto

        ' Pen choice: when CheckBox4 is checked the pen stays red at width 2; otherwise wheel 1
        ' gets green and wheel 2 gets blue, both at width 1. Any other RODAG3 keeps the first red
        ' pen. The old pen is disposed before each replacement so no GDI handle is left behind.
        ' The next three pens follow the same pattern with their own checkbox and colour.
        Dim myPenrodadentada As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            myPenrodadentada.Dispose()
            myPenrodadentada = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then
                myPenrodadentada.Dispose()
                myPenrodadentada = New Pen(Color.Green, 1)
            End If
            If RODAG3 = 2 Then
                myPenrodadentada.Dispose()
                myPenrodadentada = New Pen(Color.Blue, 1)
            End If
        End If

        Dim myPenrodadentadapm As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            myPenrodadentadapm.Dispose()
            myPenrodadentadapm = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then
                myPenrodadentadapm.Dispose()
                myPenrodadentadapm = New Pen(Color.Green, 1)
            End If
            If RODAG3 = 2 Then
                myPenrodadentadapm.Dispose()
                myPenrodadentadapm = New Pen(Color.Blue, 1)
            End If
        End If

        ' Pens for the flank curve and the file overlay: orange at width 2 while CheckBox3 is
        ' checked, otherwise green or blue by wheel.
        Dim myPenrcnt As New Pen(Color.Orange, 2) 'rgd rcnt Verde
        If Preview.CheckBox3.Checked = True Then
            myPenrcnt.Dispose()
            myPenrcnt = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then
                myPenrcnt.Dispose()
                myPenrcnt = New Pen(Color.Green, 1)
            End If
            If RODAG3 = 2 Then
                myPenrcnt.Dispose()
                myPenrcnt = New Pen(Color.Blue, 1)
            End If
        End If
        Dim myPenrcntpm As New Pen(Color.Orange, 2) 'rgd rcnt Verde
        If Preview.CheckBox3.Checked = True Then
            myPenrcntpm.Dispose()
            myPenrcntpm = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then
                myPenrcntpm.Dispose()
                myPenrcntpm = New Pen(Color.Green, 1)
            End If
            If RODAG3 = 2 Then
                myPenrcntpm.Dispose()
                myPenrcntpm = New Pen(Color.Blue, 1)
            End If
        End If

        ' Tip and root circle pen: light blue at width 2 while CheckBox5 is checked, otherwise
        ' green or blue by wheel.
        Dim myPendca As New Pen(Color.LightBlue, 2) ' rgd A Verde
        If Preview.CheckBox5.Checked = True Then
            myPendca.Dispose()
            myPendca = New Pen(Color.LightBlue, 2)
        Else
            If RODAG3 = 1 Then
                myPendca.Dispose()
                myPendca = New Pen(Color.Green, 1)
            End If
            If RODAG3 = 2 Then
                myPendca.Dispose()
                myPendca = New Pen(Color.Blue, 1)
            End If
        End If

        ' The DIG3 pen is fixed light green and is used only for the optional base circle. The
        ' DPG3 pen ends up black for both wheels, and it draws the user-chosen extra circle.
        Dim myPenDIG3 As New Pen(Color.LightGreen, 1) 'rgd A Verde ok preto
        Dim myPenDBG3 As New Pen(Color.Green, 1) 'rgd A Verde ok
        If RODAG3 = 1 Then
            myPenDBG3.Dispose()
            myPenDBG3 = New Pen(Color.Green, 1)
        End If
        If RODAG3 = 2 Then
            myPenDBG3.Dispose()
            myPenDBG3 = New Pen(Color.Blue, 1)
        End If
        Dim myPenDPG3 As New Pen(Color.Black, 1) 'rgd A Verde ok
        If RODAG3 = 1 Then
            myPenDPG3.Dispose()
            myPenDPG3 = New Pen(Color.Black, 1)
        End If
        If RODAG3 = 2 Then
            myPenDPG3.Dispose()
            myPenDPG3 = New Pen(Color.Black, 1)
        End If

        ' Has no Catch, so bad form text, a missing overlay file or a drawing error still
        ' propagates to the caller, but the Finally block below disposes all nine pens first.
        Try

        Dim ponto7 As Double, cont7 As Double, cont8 As Int32
        ' n = 100 steps, so every point array here has indexes 0 to 100. Index 100 of xded/yded is
        ' reused later for the root-circle end point.
        Dim n As Int32 = 100

        ' Form text is converted implicitly into the shared globals. Text that can't be converted
        ' throws before anything is drawn.
        DXform = Preview.DXformc.Text
        DYform = Preview.DYformc.Text

        escform = Preview.escformc.Text
        FatorAjEsc = Preview.FatorAjEscc.Text

        ' Effective pixels per model unit, applied to every length below. For example escform 2
        ' and FatorAjEsc 1.5 give 3, so a 44 diameter becomes 132 pixels.
        escformdes = escform * FatorAjEsc

        Dim deslocx As Single

        ' Angular offset of wheel 1 in degrees: 0 when Internayes = 1, otherwise half a tooth
        ' pitch (180/ZG3, so 9 for ZG3 = 20). When PrevInvoyn = 1 this is overridden: half a pitch
        ' if PrevInvoVao = 1, else 0.
        If RODAG3 = 1 Then
            deslocx = 0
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

        ' For wheel 2 in mounted mode, the wheel is shifted right by ECReal in pixels and its
        ' offset depends on whether the tooth count is odd. ZG3/2 <> Int(ZG3/2) is true for 21 and
        ' false for 20. When not mounted, odd counts get half a pitch and even counts get 0.
        If RODAG3 = 2 Then
            If Preview.Monta_CkBox8.Checked = True Then
                deslocx = ECReal * escformdes
                If Internayes = 2 Then
                    If ZG3 / 2 <> Int(ZG3 / 2) Then
                        deslangprev = 0
                    Else
                        deslangprev = 180 / ZG3
                    End If
                Else
                    deslangprev = 180 / ZG3
                End If
            Else
                deslocx = 0
                If ZG3 / 2 <> Int(ZG3 / 2) Then
                    deslangprev = 180 / ZG3
                Else
                    deslangprev = 0
                End If
            End If
        End If

        ' Centres the mounted pair on x = 300. For example ECReal 50 at scale 2 puts wheel 1 at
        ' 250, and wheel 2 lands at 250 + deslocx 100 = 350. The change stays in the global
        ' centroformxpr after this call.
        If Preview.Monta_CkBox8.Checked = True Then
            If Preview.CheckBox2.Checked = True Then
                centroformxpr = 300 - (ECReal / 2) * escformdes
            End If
        End If

        Dim angrot3 As Single

        Dim transp10 As Integer = 0
        Dim transp19 As Integer = 0
        Dim AngBa#, angpa#, angpbr#

        Dim x1c(n) As Single, y1c(n) As Single
        Dim x1cp(n) As Single, y1cp(n) As Single
        Dim x1cs(n) As Single, y1cs(n) As Single

        Dim arco1(100) As Double, AngHr#, angtranbr#
        Dim xded(n), yded(n) As Single

        ' With Evoinfinta6 checked, the flank is computed from DEG3 + 2·MG3, beyond the tip. The
        ' subtraction after the flank loop restores DEG3 before the circles are drawn, so the two
        ' steps must stay paired.
        If Preview.Evoinfinta6.Checked = False Then
            DEG3 = DEG3
        Else
            DEG3 = DEG3 + (2 * MG3)
        End If

        x1cp(0) = DEG3

        ' Diameter decrement per step. For example DEG3 44 and DIG3 35 give 0.09, so the walk
        ' would reach DIG3 at step 100 if it never met DBG3.
        ponto7 = (DEG3 - DIG3) / n

        ' The cosine of the pressure angle at this diameter is DBG3 divided by the diameter. AngBa
        ' is the involute function tan(a) − a. For example 37.6/44 = 0.855 gives a ≈ 0.545 rad and
        ' AngBa ≈ 0.061.
        cont7 = DBG3 / x1cp(0)

        angpa = Math.Acos(cont7)

        AngBa = Math.Tan(angpa) - angpa

        ' Scales tan(AHRADG3) by the ratio of this diameter to DPG3. With AHRADG3 = 0 the result
        ' is 0, and the cosine terms in the point formula become 1.
        angpbr = Math.Atan(Math.Tan(AHRADG3) * (x1cp(0) / DPG3))

        angtranbr = Math.Tan(angpbr) - angpbr

        ' Angle from the tooth centreline to the flank at this diameter: half the pitch angle
        ' π/ZG3, widened by the XG3·tan(Alfarad) term, plus evoapf, minus the involute function.
        ' With XG3 = 0 and evoapf = 0, ZG3 = 20 gives 0.0785 − AngBa.
        AngHr = ((Math.PI) + (4 * XG3 * Math.Tan(Alfarad))) / (ZG3 * 2) + evoapf - AngBa

        ' Flank point in model units. x is (d/2)·cos(AngHr). y is (d/2)·sin(AngHr·cos³)/cos²,
        ' divided by cos(AHRADG3). With both angles zero this reduces to the plain polar point at
        ' radius d/2.
        x1cs(0) = (x1cp(0) * (Math.Sin(AngHr * (Math.Pow(Math.Cos(angpbr), 3))) / Math.Pow(Math.Cos(angpbr), 2)) / 2) / Math.Cos(AHRADG3)
        x1c(0) = (x1cp(0) * Math.Cos(AngHr)) / 2

        xded(0) = x1c(0) * escformdes
        yded(0) = x1cs(0) * escformdes

        ' Walks inward from the tip one step at a time. transp7 ends up as the number of points to
        ' draw. If the diameter never drops below DBG3, all 100 points are used and transp10 stays
        ' 0.
        For cont8 = 1 To n

            x1cp(cont8) = x1cp(0) - (ponto7 * cont8)

            ' Below the base circle Acos would get an argument above 1 and return NaN, so the
            ' diameter is clamped to DBG3. That makes Acos(1) = 0 and puts the point on the base
            ' circle. The flag marks the first such step, and the loop ends after it.
            If x1cp(cont8) < DBG3 Then
                x1cp(cont8) = DBG3
                transp10 = 1
                transp8 = transp10
            Else
                transp10 = 0
                transp7 = cont8
            End If

            cont7 = DBG3 / x1cp(cont8)

            angpa = Math.Acos(cont7)

            AngBa = Math.Tan(angpa) - angpa

            angpbr = Math.Atan(Math.Tan(AHRADG3) * (x1cp(cont8) / DPG3))

            angtranbr = Math.Tan(angpbr) - angpbr

            AngHr = ((Math.PI) + (4 * XG3 * Math.Tan(Alfarad))) / (ZG3 * 2) + evoapf - AngBa

            x1cs(cont8) = (x1cp(cont8) * (Math.Sin(AngHr * (Math.Pow(Math.Cos(angpbr), 3))) / Math.Pow(Math.Cos(angpbr), 2)) / 2) / Math.Cos(AHRADG3)
            x1c(cont8) = (x1cp(cont8) * Math.Cos(AngHr)) / 2

            xded(cont8) = x1c(cont8) * escformdes
            yded(cont8) = x1cs(cont8) * escformdes

            ' Scaled flank points are kept from index 1. The drawing loop reads XF1escalaPRE(1) to
            ' XF1escalaPRE(transp7) and never reads index 0.
            XF1escalaPRE(cont8) = xded(cont8)
            YF1escalaPRE(cont8) = yded(cont8)

            If transp10 = 1 Then
                If transp8 = 3 Then
                Else
                    ' The ray through the last point above the base circle is carried down to the
                    ' root circle DIG3/2. Its two end points are saved in transp11 to transp14 for
                    ' the radial segment and the root curve drawn later.
                    angrot3 = Math.Atan(x1cs(cont8 - 1) / x1c(cont8 - 1))

                    yded(100) = ((DIG3 / 2) * Math.Sin(angrot3)) * escformdes
                    xded(100) = ((DIG3 / 2) * Math.Cos(angrot3)) * escformdes

                    XF1escalaPRE(100) = xded(100)
                    YF1escalaPRE(100) = yded(100)
                    If Preview.CheckBox7.Checked = False Then
                    Else

                    End If
                    transp7 = cont8
                    transp11 = XF1escalaPRE(cont8 - 1)
                    transp12 = YF1escalaPRE(cont8 - 1)

                    transp13 = XF1escalaPRE(100)
                    transp14 = YF1escalaPRE(100)

                End If
                Exit For
            End If

        Next cont8

        ' Rectangle fields are integers, so every scaled coordinate assigned below is rounded to
        ' whole pixels.
        Dim Irange As New Rectangle(Nothing, Nothing, Nothing, Nothing)

        If Preview.Evoinfinta6.Checked = False Then
            DEG3 = DEG3
        Else
            DEG3 = DEG3 - (2 * MG3)
        End If

        ' The bounding box is the wheel centre minus the radius. For example DEG3 44 at scale 3
        ' gives a 132-pixel square starting 66 pixels left of and above the centre.
        Irange.X = (-(DEG3 / 2) * escformdes) + centroformxpr + DXform + deslocx
        Irange.Y = (-(DEG3 / 2) * escformdes) + centroformypr + DYform
        Irange.Width = DEG3 * escformdes
        Irange.Height = DEG3 * escformdes
        myGraphicsr2.DrawArc(myPendca, Irange, 0, 360)

        Dim Irange2 As New Rectangle(Nothing, Nothing, Nothing, Nothing)
        Irange2.X = (-(DIG3 / 2) * escformdes) + centroformxpr + DXform + deslocx
        Irange2.Y = (-(DIG3 / 2) * escformdes) + centroformypr + DYform
        Irange2.Width = DIG3 * escformdes
        Irange2.Height = DIG3 * escformdes
        myGraphicsr2.DrawArc(myPendca, Irange2, 0, 360)

        If RODAG3 = 1 Then
            ' Optional user-chosen circle: wheel 1 reads the diameter from DiaQQc1 and wheel 2
            ' from DiaQQc2, both drawn with the black pen.
            If Preview.DiaQQck1.Checked = True Then
                Dim Irange20 As New Rectangle(Nothing, Nothing, Nothing, Nothing)
                Dim F9 As Double = Preview.DiaQQc1.Text
                Irange20.X = (-(F9 / 2) * escformdes) + centroformxpr + DXform + deslocx
                Irange20.Y = (-(F9 / 2) * escformdes) + centroformypr + DYform
                Irange20.Width = F9 * escformdes
                Irange20.Height = F9 * escformdes
                myGraphicsr2.DrawArc(myPenDPG3, Irange20, 0, 360)

            End If
        End If

        If RODAG3 = 2 Then
            If Preview.DiaQQck2.Checked = True Then
                Dim Irange20 As New Rectangle(Nothing, Nothing, Nothing, Nothing)
                Dim F9 As Double = Preview.DiaQQc2.Text
                Irange20.X = (-(F9 / 2) * escformdes) + centroformxpr + DXform + deslocx
                Irange20.Y = (-(F9 / 2) * escformdes) + centroformypr + DYform
                Irange20.Width = F9 * escformdes
                Irange20.Height = F9 * escformdes
                myGraphicsr2.DrawArc(myPenDPG3, Irange20, 0, 360)

            End If
        End If

        ' Base circle overlay. It writes into the Irange2 rectangle, which has already been drawn
        ' for the root circle, and draws it again with the light green pen.
        If Preview.CheckBox9.Checked = True Then

            Dim Irange1el As New Rectangle(Nothing, Nothing, Nothing, Nothing)
            Irange2.X = (-(DBG3 / 2) * escformdes) + centroformxpr + DXform + deslocx
            Irange2.Y = (-(DBG3 / 2) * escformdes) + centroformypr + DYform
            Irange2.Width = DBG3 * escformdes
            Irange2.Height = DBG3 * escformdes
            myGraphicsr2.DrawArc(myPenDIG3, Irange2, 0, 360)
        End If

        ' One pass per tooth. The rotation is −360/ZG3·k plus the offset, plus 180 for wheel 2.
        ' For example ZG3 20, k 3 and offset 9 give −45 degrees on wheel 1 and 135 on wheel 2.
        For contagem1 As Double = 1 To ZG3
            transp6 = contagem1

            ' Rotated points overwrite x1c/x1cs and xded/yded in ascending order. Each segment
            ' joins the previous index to the current one, so the order must stay ascending. With
            ' transp7 = 1 no segment is drawn.
            For mcont2 As Double = 1 To transp7
                transp9 = mcont2

                x1a0 = XF1escalaPRE(mcont2)
                y1a0 = YF1escalaPRE(mcont2)

                If RODAG3 = 1 Then
                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 0
                End If
                If RODAG3 = 2 Then
                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 180
                End If

                Gira_pontos_1()

                x1c(mcont2) = x1af
                x1cs(mcont2) = y1af

                xded(mcont2) = x1c(mcont2)
                yded(mcont2) = x1cs(mcont2)

                ' The second line negates Y after rotation, which draws the mirror image across
                ' the horizontal axis and supplies the opposite flanks.
                If mcont2 >= 2 Then
                    myGraphicsr2.DrawLine(myPenrcntpm, (xded(mcont2 - 1)) + centroformxpr + DXform + deslocx, (yded(mcont2 - 1)) + centroformypr + DYform, (xded(mcont2)) + centroformxpr + DXform + deslocx, (yded(mcont2)) + centroformypr + DYform)
                    myGraphicsr2.DrawLine(myPenrcntpm, (xded(mcont2 - 1)) + centroformxpr + DXform + deslocx, -1 * (yded(mcont2 - 1)) + centroformypr + DYform, (xded(mcont2)) + centroformxpr + DXform + deslocx, -1 * (yded(mcont2)) + centroformypr + DYform)
                End If

            Next

            ' When the root circle lies inside the base circle and CheckBox7 is off, the saved
            ' radial segment is rotated like the flank and drawn normally and mirrored.
            If DIG3 < DBG3 Then
                If Preview.CheckBox7.Checked = False Then
                    x1a0 = transp11
                    y1a0 = transp12

                    If RODAG3 = 1 Then
                        angrot = ((-360 / ZG3) * transp6) + deslangprev + 0
                    End If
                    If RODAG3 = 2 Then
                        angrot = ((-360 / ZG3) * transp6) + deslangprev + 180
                    End If
                    Gira_pontos_1()

                    transp15 = x1af
                    transp16 = y1af

                    x1a0 = transp13
                    y1a0 = transp14

                    If RODAG3 = 1 Then
                        angrot = ((-360 / ZG3) * transp6) + deslangprev + 0
                    End If
                    If RODAG3 = 2 Then
                        angrot = ((-360 / ZG3) * transp6) + deslangprev + 180
                    End If
                    Gira_pontos_1()

                    transp17 = x1af
                    transp18 = y1af
                    myGraphicsr2.DrawLine(myPenrodadentadapm, transp15 + centroformxpr + DXform + deslocx, transp16 + centroformypr + DYform, transp17 + centroformxpr + DXform + deslocx, transp18 + centroformypr + DYform)
                    myGraphicsr2.DrawLine(myPenrodadentadapm, transp15 + centroformxpr + DXform + deslocx, -1 * transp16 + centroformypr + DYform, transp17 + centroformxpr + DXform + deslocx, -1 * transp18 + centroformypr + DYform)
                End If
            End If

        Next contagem1

        ' With Internayes = 2 on wheel 1 no root shape is drawn. Every other combination goes on
        ' to the CheckBox7 branch.
        If Internayes = 2 And RODAG3 = 1 Then ' fica a faltar desenho de roda istoca interna

        Else
            ' With CheckBox7 checked, there are two ways to draw the root. A flank that reached
            ' DBG3, with a radial gap (DBG3 − DIG3)/2 larger than RPG3, gets the 30-point curve.
            ' Every other case gets RPG3 arcs.
            If Preview.CheckBox7.Checked = True Then
                If transp10 = 1 Then
                    If ((DBG3 - DIG3) / 2) > RPG3 Then

                        Dim alfal3#, betal3#, Mnl3#, ZGl3#, DPGl3#, DIGl3#, DBGl3#, SSoGl3#, RPGl3#
                        Dim X1r(30), Y1r(30) As Double
                        Dim coordX1trocaneta(30) As Double
                        Dim raiotest#(), difpassotest#()
                        Dim TEXTObg3 As String = ""
                        ReDim raiotest(30)
                        ReDim difpassotest(30)

                        Dim dblnunc11#, diferancap3#, tetaprrt2#, Alphat#, LMLRt#, HRADG3pr#, ALFARADtr2#, Ht#, desvtregt#, deltatregt#, ignoravalorestregt#, desvtregat#

                        Mnl3 = Mn
                        ZGl3 = ZG3
                        DPGl3 = DPG3
                        DIGl3 = DIG3
                        DBGl3 = DBG3
                        alfal3 = Alfa
                        betal3 = Beta
                        SSoGl3 = SSoG3
                        RPGl3 = RPG3

                        ' The curve radius runs from the base radius down to DIG3/2 + RPG3 in 30
                        ' equal steps. For example DBG3 37.6, DIG3 35 and RPG3 0.3 run from 18.8
                        ' to 17.8 with a step of 0.0333. The first point is already one step
                        ' inside the base circle.
                        difpassotest(1) = DBGl3 / 2
                        difpassotest(30) = DIGl3 / 2 + RPGl3

                        Dim difpassop As Double = (difpassotest(1) - difpassotest(30)) / 30
                        diferancap3 = difpassotest(1) - difpassop
                        dblnunc11 = ((Math.Log((difpassotest(1) - difpassotest(30)) + 1)) / 29)

                        For contador1recpr2 As Integer = 1 To 30 Step 1

                            'fugir quando o raio for menor do que a porção plana da linha de recolocia
                            If diferancap3 < difpassotest(30) Then

                                ' Keeps the radius no smaller than DIG3/2 + RPG3, so the Acos
                                ' argument below stays at or below 1 instead of producing NaN.
                                diferancap3 = difpassotest(30)
                            End If

                            ' DPG3/2 minus this value equals DIG3/2 + RPG3. So the Acos argument
                            ' is that sum divided by the current radius, which is 1 at the last
                            ' point.
                            tetaprrt2 = ((DPGl3 / 2) - (DIGl3 / 2)) - RPGl3
                            Alphat = Math.Acos(((DPGl3 / 2) - tetaprrt2) / diferancap3) ' angulo alpha da porção de raio menor diferancap3
                            LMLRt = tetaprrt2 * Math.Tan(Alphat) / (DPGl3 / 2) - Math.Tan(Alphat) + Alphat 'Função do angulo ZERO (LMLR), usanado como medida linearos angulos da porção de raio menor diferancap3
                            HRADG3pr = Math.Sqrt((diferancap3 ^ 2) - (((DPGl3 / 2) - tetaprrt2) ^ 2)) 'distancia do ponto tangente do raio menor diferancap3 com o do maior a base da cremelheira
                            ALFARADtr2 = Math.Atan((((DPGl3 / 2) - tetaprrt2) - ((diferancap3 ^ 2) / (DPGl3 / 2))) / HRADG3pr) 'tangente do raio maior a reta da base da cremelheira
                            Ht = Math.Sqrt((diferancap3 ^ 2) + (RPGl3 * (RPGl3 - (2 * diferancap3 * Math.Sin(ALFARADtr2)))))  'Distancia do ponto tangente do raio menor diferancap3 com a reta da base da cremelheira
                            desvtregt = Math.Atan((Math.Cos(ALFARADtr2)) / ((diferancap3 / RPGl3) - Math.Sin(ALFARADtr2))) + LMLRt  ' Angulo de rotação do perfil da cremalheira para regularização (correção de perfil)
                            deltatregt = (((DPGl3 * Math.PI) / ZGl3) - SSoGl3)
                            ignoravalorestregt = ((deltatregt / 2) - (((DPGl3 / 2) - (DIGl3 / 2)) * Math.Tan(alfal3 * Math.PI / 180)) - (Math.Tan((Math.PI / 4) - ((Math.PI / 2) * Math.Tan((alfal3 * Math.PI) / 180) / Math.PI)) * RPGl3))

                            ' Multiplying by 180/π and then by π/180 cancels, so the angle stays
                            ' in radians for Sin and Cos.
                            desvtregat = (180 / Math.PI) * ((Math.PI / ZGl3) - (ignoravalorestregt / (DPGl3 / 2)) - desvtregt) * Math.PI / 180

                            ' Same Y division by cos(AHRADG3) as the flank points, so the curve
                            ' matches the flank on helical settings.
                            Y1r(contador1recpr2) = Ht * Math.Sin(desvtregat) / Math.Cos(AHRADG3) * escformdes
                            X1r(contador1recpr2) = Ht * Math.Cos(desvtregat) * escformdes 'tirei o -1* ==> 1* para adequado ao sistema de coordenadas

                            TEXTObg3 = TEXTObg3 & X1r(contador1recpr2) & "," & Y1r(contador1recpr2) & System.Environment.NewLine

                            ' X1troc(1) is set to the last flank point after this loop, and point
                            ' k is stored at k + 1. So X1troc(1..31) forms a 31-point polyline
                            ' that starts where the flank ends.
                            If contador1recpr2 = 1 Then
                                transp15 = transp11
                                transp16 = -1 * transp12
                            Else
                                transp15 = X1r(contador1recpr2 - 1)
                                transp16 = -1 * Y1r(contador1recpr2 - 1)
                            End If

                            transp17 = X1r(contador1recpr2)
                            transp18 = -1 * Y1r(contador1recpr2)

                            X1troc(contador1recpr2 + 1) = transp17
                            Y1troc(contador1recpr2 + 1) = -1 * transp18

                            diferancap3 = diferancap3 - difpassop
                        Next contador1recpr2

                        X1troc(1) = transp11
                        Y1troc(1) = transp12
                        Dim texto1 As String = " "
                        Dim textof5 As String = " "
                        Dim textof6 As String = " "
                        'rotacao

                        For contagem1 As Double = 0 To ZG3 Step 1

                            ' The outer tooth loop runs from 0 to ZG3, so the first and last
                            ' angles are a full turn apart. Copies go to indexes 51–81 (as
                            ' computed) and 101–131 (Y negated before rotation), so X1troc must
                            ' have room up to index 131.
                            For mcont2 As Integer = 1 To 31

                                x1a0 = X1troc(mcont2)
                                y1a0 = 1 * Y1troc(mcont2)

                                If RODAG3 = 1 Then
                                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 0
                                End If
                                If RODAG3 = 2 Then
                                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 180
                                End If
                                Gira_pontos_1()

                                X1troc(50 + mcont2) = x1af
                                Y1troc(50 + mcont2) = y1af

                                x1a0 = 1 * X1troc(mcont2)
                                y1a0 = -1 * Y1troc(mcont2)

                                If RODAG3 = 1 Then
                                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 0
                                End If
                                If RODAG3 = 2 Then
                                    angrot = ((-360 / ZG3) * contagem1) + deslangprev + 180
                                End If
                                Gira_pontos_1()

                                X1troc(100 + mcont2) = x1af
                                Y1troc(100 + mcont2) = y1af

                                texto1 = texto1 & "ponto: " & mcont2 & " x50 = " & X1troc(50 + mcont2) & " , y50 = " & Y1troc(50 + mcont2) & " x100 = " & X1troc(100 + mcont2) & " , y100 = " & Y1troc(100 + mcont2) & System.Environment.NewLine

                            Next

                            texto1 = " "

                            ' Thirty segments join the 31 rotated points of each copy. Y is
                            ' negated here to turn model coordinates into screen coordinates.
                            For contasom As Integer = 1 To 30

                                myGraphicsr2.DrawLine(myPenrodadentada, X1troc(50 + contasom) + centroformxpr + DXform + deslocx, -1 * Y1troc(50 + contasom) + centroformypr + DYform, X1troc(50 + contasom + 1) + centroformxpr + DXform + deslocx, -1 * Y1troc(50 + contasom + 1) + centroformypr + DYform)

                                myGraphicsr2.DrawLine(myPenrodadentada, X1troc(100 + contasom) + centroformxpr + DXform + deslocx, -1 * Y1troc(100 + contasom) + centroformypr + DYform, X1troc(100 + contasom + 1) + centroformxpr + DXform + deslocx, -1 * Y1troc(100 + contasom + 1) + centroformypr + DYform)

                            Next

                        Next

                    Else
                        Dim tetaprr#, LMLR#, DLR#, raior3#, HRADG3pr#, ALFARADtr#
                        Dim Alphar#, DLRx2#, aux1#, alfaaux#, LMLRe#, xxa#, D3#, C3#, ALFARADt22#

                        ' In this branch (DBG3 − DIG3)/2 ≤ RPG3, so raior3 ≥ DBG3/2 and the square
                        ' root below is real. For example DBG3 37.6, DIG3 37 and RPG3 0.5 give
                        ' √(19² − 18.8²) ≈ 2.75.
                        raior3 = (DIG3 / 2) + RPG3 ' 1ª diferença

                        HRADG3pr = Math.Sqrt((raior3 ^ 2) - ((DBG3 / 2) ^ 2)) ' distancia do ponto tangente do raio menor diferancap3 com o do maior à base
                        tetaprr = HRADG3pr - (RPG3) ' teta da porção do raio pequeno RPG3
                        Alphar = Math.Atan((tetaprr) / ((DBG3 / 2))) ' angulo alpha da porção de raio menor diferancap3
                        ' DLR is at least DBG3/2, so aux1 ≤ 1 and Acos is defined. LMLR is the
                        ' involute function at diameter DLRx2.
                        DLR = Math.Sqrt((tetaprr ^ 2) + ((DBG3 / 2) ^ 2)) ' distancia em L da porção do raio pequeno
                        DLRx2 = DLR * 2 ' Diâmetro da Linha da recolocia
                        aux1 = DBG3 / DLRx2
                        alfaaux = Math.Acos(aux1)
                        LMLR = Math.Tan(alfaaux) - alfaaux
                        ALFARADtr = Math.Atan((Math.Tan(Betarad) * (DLRx2 / DPG3))) ' ângulo do triangulo da reta tangente de Linha de recolocia de Raíz menor no ponto de apoio da relta que passa perpendicularmente a o raio maior
                        LMLRe = Math.Tan(ALFARADtr) - ALFARADtr ' Linha de menor Linha de recolocia rectilineo
                        ' Uses the same tooth-angle formula as AngHr, evaluated at DLRx2. C3 and
                        ' D3 are the flank x and y at that diameter, and x1tangre/y1tangre place
                        ' the fillet circle centre RPG3 away along angle Alphar − xxa.
                        xxa = ((Math.PI) + (4 * XG3 * (Math.Tan(Alfarad)))) / (ZG3 * 2) + evoapf - LMLR ' angulo limite dos dois raio menores raio maior e angulo do triangulo 90 ª
                        D3 = (DLRx2 * (Math.Sin(xxa * Math.Pow(Math.Cos(ALFARADtr), 3)) / Math.Pow(Math.Cos(ALFARADtr), 2)) / 2) / Math.Cos(AHRADG3) 'catateto menor do triangula 90 a
                        C3 = (DLRx2 * Math.Cos(xxa)) / 2 ' catateto maior do triangulo 90 a
                        ALFARADt22 = Math.Atan(C3 / D3)

                        Dim x1tangre, y1tangre As Single
                        Dim angxx, angycc, v1, v2 As Single

                        x1tangre = RPG3 * (Math.Sin(Alphar - xxa)) + C3
                        y1tangre = RPG3 * (Math.Cos(Alphar - xxa)) + D3

                        ' DrawArc angles are in degrees. The sweep is 90 − 2·xxa in degrees, so
                        ' xxa 0.07 rad gives 81.98. Wheel 2 starts 180 degrees further round.
                        If RODAG3 = 2 Then ' angulo da porção do R3 e também coordenada yy do 1ª circulo
                            angxx = (180 + (xxa * 180 / Math.PI)) + 180
                            angycc = (90 - (xxa * 2 * 180 / Math.PI))

                            v1 = (90 + (xxa * 180 / Math.PI)) + 180
                            v2 = (90 - (xxa * 2 * 180 / Math.PI))

                        Else
                            angxx = (180 + (xxa * 180 / Math.PI))
                            angycc = (90 - (xxa * 2 * 180 / Math.PI))

                            v1 = (90 + (xxa * 180 / Math.PI))
                            v2 = (90 - (xxa * 2 * 180 / Math.PI))

                        End If

                        Dim Irange3 As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                        Irange3.X = (x1tangre - RPG3) * escformdes + centroformxpr + DXform + deslocx
                        Irange3.Y = (y1tangre - RPG3) * escformdes + centroformypr + DYform
                        Irange3.Width = (2 * RPG3) * escformdes
                        Irange3.Height = (2 * RPG3) * escformdes

                        Dim Irange3cnt As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                        Irange3cnt.X = (x1tangre - RPG3) * escformdes + centroformxpr + DXform + deslocx
                        ' Mirror circle: the centre Y is negated, so the box top is −(y + RPG3)
                        ' scaled.
                        Irange3cnt.Y = (-(y1tangre + RPG3) * escformdes) + centroformypr + DYform
                        Irange3cnt.Width = (2 * RPG3) * escformdes
                        Irange3cnt.Height = (2 * RPG3) * escformdes

                        myGraphicsr2.DrawArc(myPenrodadentada, Irange3, angxx, angycc)
                        myGraphicsr2.DrawArc(myPenrodadentada, Irange3cnt, v1, v2)

                        Dim Irange3c As New Rectangle(Nothing, Nothing, Nothing, Nothing)
                        Dim Irange3cnt2 As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                        ' Each copy is rotated by +360/ZG3 per tooth, and the arc start angle is
                        ' advanced by the same amount so the arc turns with its centre. The
                        ' mirrored loop subtracts that amount instead, because negating Y reverses
                        ' the angular direction.
                        For i2 As Double = 1 To ZG3
                            x1a0 = x1tangre
                            y1a0 = y1tangre
                            If RODAG3 = 1 Then
                                angrot = ((360 / ZG3) * i2) + deslangprev
                            End If
                            If RODAG3 = 2 Then
                                angrot = ((360 / ZG3) * i2) + deslangprev + 180
                            End If

                            Gira_pontos_1()

                            Irange3c.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + deslocx
                            Irange3c.Y = (y1af - RPG3) * escformdes + centroformypr + DYform
                            Irange3c.Width = (2 * RPG3) * escformdes
                            Irange3c.Height = (2 * RPG3) * escformdes

                            If RODAG3 = 2 Then
                                angxx = ((180 + (xxa * 180 / Math.PI)) + ((360 / ZG3) * i2 + deslangprev)) + 180
                                angycc = (90 - (xxa * 2 * 180 / Math.PI))
                            Else
                                angxx = (180 + (xxa * 180 / Math.PI)) + ((360 / ZG3) * i2 + deslangprev)
                                angycc = (90 - (xxa * 2 * 180 / Math.PI))
                            End If

                            myGraphicsr2.DrawArc(myPenrodadentada, Irange3c, angxx, angycc)

                        Next
                        For i2 As Double = 1 To ZG3
                            x1a0 = x1tangre
                            y1a0 = y1tangre
                            If RODAG3 = 1 Then
                                angrot = ((360 / ZG3) * i2) + deslangprev
                            End If
                            If RODAG3 = 2 Then
                                angrot = ((360 / ZG3) * i2) + deslangprev + 180
                            End If

                            Gira_pontos_1()

                            Irange3cnt2.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + deslocx
                            Irange3cnt2.Y = (-(y1af + RPG3) * escformdes) + centroformypr + DYform
                            Irange3cnt2.Width = (2 * RPG3) * escformdes
                            Irange3cnt2.Height = (2 * RPG3) * escformdes

                            If RODAG3 = 2 Then
                                v1 = (90 + (xxa * 180 / Math.PI) - ((360 / ZG3) * i2 + deslangprev)) + 180
                                v2 = (90 - (xxa * 2 * 180 / Math.PI))
                            Else
                                v1 = ((90 + (xxa * 180 / Math.PI)) - ((360 / ZG3) * i2 + deslangprev))
                                v2 = (90 - (xxa * 2 * 180 / Math.PI))
                            End If

                            myGraphicsr2.DrawArc(myPenrodadentada, Irange3cnt2, v1, v2)

                        Next

                    End If
                Else
                    ' Same fillet geometry as the branch above, used when the flank never reached
                    ' DBG3. Only the per-tooth rotated arcs are drawn here.
                    Dim tetaprr#, LMLR#, DLR#, raior3#, HRADG3pr#, ALFARADtr#
                    Dim Alphar#, DLRx2#, aux1#, alfaaux#, LMLRe#, xxa#, D3#, C3#, ALFARADt22#

                    raior3 = (DIG3 / 2) + RPG3 ' 1ª diferença

                    HRADG3pr = Math.Sqrt((raior3 ^ 2) - ((DBG3 / 2) ^ 2)) ' distancia do ponto tangente do raio menor diferancap3 com o do maior à base
                    tetaprr = HRADG3pr - (RPG3) ' teta da porção do raio pequeno RPG3
                    Alphar = Math.Atan((tetaprr) / ((DBG3 / 2))) ' angulo alpha da porção de raio menor diferancap3
                    DLR = Math.Sqrt((tetaprr ^ 2) + ((DBG3 / 2) ^ 2)) ' distancia em L da porção do raio pequeno
                    DLRx2 = DLR * 2 ' Diâmetro da Linha da recolocia
                    aux1 = DBG3 / DLRx2
                    alfaaux = Math.Acos(aux1)
                    LMLR = Math.Tan(alfaaux) - alfaaux
                    ALFARADtr = Math.Atan((Math.Tan(Betarad) * (DLRx2 / DPG3)))
                    LMLRe = Math.Tan(ALFARADtr) - ALFARADtr ' Linha de menor Linha de recolocia rectilineo
                    xxa = ((Math.PI) + (4 * XG3 * (Math.Tan(Alfarad)))) / (ZG3 * 2) + evoapf - LMLR
                    D3 = (DLRx2 * (Math.Sin(xxa * Math.Pow(Math.Cos(ALFARADtr), 3)) / Math.Pow(Math.Cos(ALFARADtr), 2)) / 2) / Math.Cos(AHRADG3) 'catateto menor do triangula 90 a
                    C3 = (DLRx2 * Math.Cos(xxa)) / 2 ' catateto maior do triangulo 90 a
                    ALFARADt22 = Math.Atan(C3 / D3)

                    Dim x1tangre, y1tangre As Single
                    Dim angxx, angycc, v1, v2 As Single

                    x1tangre = RPG3 * (Math.Sin(Alphar - xxa)) + C3
                    y1tangre = RPG3 * (Math.Cos(Alphar - xxa)) + D3

                    If RODAG3 = 2 Then
                        angxx = (180 + (xxa * 180 / Math.PI)) + 180
                        angycc = (90 - (xxa * 2 * 180 / Math.PI))

                        v1 = (90 + (xxa * 180 / Math.PI)) + 180
                        v2 = (90 - (xxa * 2 * 180 / Math.PI))

                    Else
                        angxx = (180 + (xxa * 180 / Math.PI))
                        angycc = (90 - (xxa * 2 * 180 / Math.PI))

                        v1 = (90 + (xxa * 180 / Math.PI))
                        v2 = (90 - (xxa * 2 * 180 / Math.PI))

                    End If

                    Dim Irange3 As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                    Irange3.X = (x1tangre - RPG3) * escformdes + centroformxpr + DXform + deslocx
                    Irange3.Y = (y1tangre - RPG3) * escformdes + centroformypr + DYform
                    Irange3.Width = (2 * RPG3) * escformdes
                    Irange3.Height = (2 * RPG3) * escformdes

                    Dim Irange3cnt As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                    Irange3cnt.X = (x1tangre - RPG3) * escformdes + centroformxpr + DXform + deslocx
                    Irange3cnt.Y = (-(y1tangre + RPG3) * escformdes) + centroformypr + DYform
                    Irange3cnt.Width = (2 * RPG3) * escformdes
                    Irange3cnt.Height = (2 * RPG3) * escformdes

                    Dim Irange3c As New Rectangle(Nothing, Nothing, Nothing, Nothing)
                    Dim Irange3cnt2 As New Rectangle(Nothing, Nothing, Nothing, Nothing)

                    For i2 As Double = 1 To ZG3
                        x1a0 = x1tangre
                        y1a0 = y1tangre
                        If RODAG3 = 1 Then
                            angrot = ((360 / ZG3) * i2) + deslangprev
                        End If
                        If RODAG3 = 2 Then
                            angrot = ((360 / ZG3) * i2) + deslangprev + 180
                        End If

                        Gira_pontos_1()

                        Irange3c.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + deslocx
                        Irange3c.Y = (y1af - RPG3) * escformdes + centroformypr + DYform
                        Irange3c.Width = (2 * RPG3) * escformdes
                        Irange3c.Height = (2 * RPG3) * escformdes

                        If RODAG3 = 2 Then
                            angxx = ((180 + (xxa * 180 / Math.PI)) + ((360 / ZG3) * i2 + deslangprev)) + 180
                            angycc = (90 - (xxa * 2 * 180 / Math.PI))
                        Else
                            angxx = (180 + (xxa * 180 / Math.PI)) + ((360 / ZG3) * i2 + deslangprev)
                            angycc = (90 - (xxa * 2 * 180 / Math.PI))
                        End If

                        myGraphicsr2.DrawArc(myPenrodadentada, Irange3c, angxx, angycc)

                    Next
                    For i2 As Double = 1 To ZG3
                        x1a0 = x1tangre
                        y1a0 = y1tangre
                        If RODAG3 = 1 Then
                            angrot = ((360 / ZG3) * i2) + deslangprev
                        End If
                        If RODAG3 = 2 Then
                            angrot = ((360 / ZG3) * i2) + deslangprev + 180
                        End If

                        Gira_pontos_1()

                        Irange3cnt2.X = (x1af - RPG3) * escformdes + centroformxpr + DXform + deslocx
                        Irange3cnt2.Y = (-(y1af + RPG3) * escformdes) + centroformypr + DYform
                        Irange3cnt2.Width = (2 * RPG3) * escformdes
                        Irange3cnt2.Height = (2 * RPG3) * escformdes

                        If RODAG3 = 2 Then
                            v1 = (90 + (xxa * 180 / Math.PI) - ((360 / ZG3) * i2 + deslangprev)) + 180
                            v2 = (90 - (xxa * 2 * 180 / Math.PI))
                        Else
                            v1 = ((90 + (xxa * 180 / Math.PI)) - ((360 / ZG3) * i2 + deslangprev))
                            v2 = (90 - (xxa * 2 * 180 / Math.PI))
                        End If

                        myGraphicsr2.DrawArc(myPenrodadentada, Irange3cnt2, v1, v2)

                    Next

                End If

            End If

        End If

        contag3 = 1

        ' The overlay file under caminho is Matrix_vao.txt when PrevInvoVao = 1, otherwise
        ' Matrix_acab.txt. Each segment takes four lines (x1, y1, x2, y2) in model units; they are
        ' scaled and offset but not Y-negated. Using closes the file even if a line fails to
        ' convert, and a missing file throws.
        If PrevInvoyn = 1 Then
            If PrevInvoVao = 1 Then
                Using sr2perfil As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_vao.txt")
                    While sr2perfil.Peek >= 0
                        transp20 = sr2perfil.ReadLine()
                        transp21 = sr2perfil.ReadLine()
                        transp22 = sr2perfil.ReadLine()
                        transp23 = sr2perfil.ReadLine()

                        myGraphicsr2.DrawLine(myPenrcntpm, transp20 * escformdes + centroformxpr + DXform + deslocx, transp21 * escformdes + centroformypr + DYform, transp22 * escformdes + centroformxpr + DXform + deslocx, transp23 * escformdes + centroformypr + DYform)

                    End While
                End Using

            Else

                Using sr2perfil As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_acab.txt")
                    While sr2perfil.Peek >= 0
                        transp20 = sr2perfil.ReadLine()
                        transp21 = sr2perfil.ReadLine()
                        transp22 = sr2perfil.ReadLine()
                        transp23 = sr2perfil.ReadLine()

                        myGraphicsr2.DrawLine(myPenrcntpm, transp20 * escformdes + centroformxpr + DXform + deslocx, transp21 * escformdes + centroformypr + DYform, transp22 * escformdes + centroformxpr + DXform + deslocx, transp23 * escformdes + centroformypr + DYform)

                    End While
                End Using

            End If

        End If

        Finally
            ' Runs on success and on any exception, releasing every pen created above, including
            ' the replacements chosen by the checkboxes.
            myPen.Dispose()
            myPenrodadentada.Dispose()
            myPenrodadentadapm.Dispose()
            myPenrcnt.Dispose()
            myPenrcntpm.Dispose()
            myPendca.Dispose()
            myPenDIG3.Dispose()
            myPenDBG3.Dispose()
            myPenDPG3.Dispose()
        End Try

    End Sub

End Module
