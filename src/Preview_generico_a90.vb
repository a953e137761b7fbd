''' <summary>
''' Draws a gear preview onto the shared MyGraphicsr2 surface. It reads offsets and scale from the
''' Preview form, computes one tooth flank as up to 100 scaled points from outside diameter DEG3
''' toward root diameter DIG3, and stores them in the shared XF1escalaPRE/YF1escalaPRE arrays. That
''' flank is then turned to every tooth and drawn together with its mirror image. Gira_pontos_1
''' takes no arguments, so each rotation is a sequence: set x1a0, y1a0 and angrot, make the call,
''' then read x1af and y1af. Below the base circle the routine draws either a radial segment or,
''' with CheckBox7, a 30-step root fillet, and when PrevInvoyn is 1 it overlays segments read from a
''' text file. RODAG3 (1 or 2) selects the wheel, which sets the pen colours and the angular and
''' horizontal offsets.
''' </summary>
Module Preview_generico_a90

    Public Sub Redesenha_preview_generico_a90_v2()

        Dim kk, kk1, kkbase As Integer
        Dim k1, k3, k7, kp, kpp, x0, y0, rparc, DEGr, DIGr, DBGr, RPGr, RPGr0, ZGr, escplusdifr0, degofr As Single
        Dim ir, ir1, ir2, ir3, ir4, Xcentro, Ycentro As Integer
        Dim lineaux As String
        Dim deslangprevr As Double, desplXr As Single, desplYr, deslangr As Double
        Dim paramretorno2, desplinitr, transfr9r, desplanginit, desplanginit0, desplangdetr As Double
        Dim contar, contar0 As Integer
        Dim myPen, MyPenftg, MyPeng0, MyPeng02, MyPeng2, MyPeng21, myPen1, myPen2, myPen21, myPen22, myPeng1, myPeng1a, myPeng2ap As System.Drawing.Pen
        Dim d1r, d2r(), distxr, distyr, alfaitr, aar1r, aar2r As Double
        Dim Diam1, XF0 As Single()
        Dim X1, Y1 As Single()
        Dim X1escala, Y1escala As Single()
        Dim X1matriz0, Y1matriz0 As Single()

        Dim rectangler As Rectangle
        myPen = New Drawing.Pen(Color.Green, 1) 'antiga sempre verde
        ' Each conditional pen below keeps its own colour and width while its checkbox is ticked.
        ' Otherwise it becomes 1-pixel green for RODAG3 1 or blue for RODAG3 2, and it stays as
        ' created for any other RODAG3 value.
        MyPenftg = New Drawing.Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            MyPenftg.Color = Color.Red
        Else
            If RODAG3 = 1 Then MyPenftg.Color = Color.Green : MyPenftg.Width = 1
            If RODAG3 = 2 Then MyPenftg.Color = Color.Blue : MyPenftg.Width = 1
        End If

        MyPeng02 = New Drawing.Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            MyPeng02.Color = Color.Red
        Else
            If RODAG3 = 1 Then MyPeng02.Color = Color.Green : MyPeng02.Width = 1
            If RODAG3 = 2 Then MyPeng02.Color = Color.Blue : MyPeng02.Width = 1
        End If

        MyPeng2 = New Drawing.Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            MyPeng2.Color = Color.Orange
        Else
            If RODAG3 = 1 Then MyPeng2.Color = Color.Green : MyPeng2.Width = 1
            If RODAG3 = 2 Then MyPeng2.Color = Color.Blue : MyPeng2.Width = 1
        End If

        MyPeng21 = New Drawing.Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            MyPeng21.Color = Color.Orange
        Else
            If RODAG3 = 1 Then MyPeng21.Color = Color.Green : MyPeng21.Width = 1
            If RODAG3 = 2 Then MyPeng21.Color = Color.Blue : MyPeng21.Width = 1
        End If

        ' MyPeng2ap draws the outside and root circles and follows CheckBox5.
        MyPeng2ap = New Drawing.Pen(Color.LightBlue, 2)
        If Preview.CheckBox5.Checked = True Then
            MyPeng2ap.Color = Color.LightBlue
        Else
            If RODAG3 = 1 Then MyPeng2ap.Color = Color.Green : MyPeng2ap.Width = 1
            If RODAG3 = 2 Then MyPeng2ap.Color = Color.Blue : MyPeng2ap.Width = 1
        End If

        MyPeng0 = New Drawing.Pen(Color.LightGreen, 1)

        MyPeng1a = New Drawing.Pen(Color.Green, 1)
        If RODAG3 = 1 Then MyPeng1a.Color = Color.Green
        If RODAG3 = 2 Then MyPeng1a.Color = Color.Blue

        ' kk1 is the number of flank steps: the arrays are sized 0..100, and index 100 also holds
        ' the root point when the flank reaches the base circle.
        kk1 = 100

        ' The text box values are converted implicitly, so they follow the current culture's
        ' decimal separator and raise an error on non-numeric text.
        DXform = Preview.DXformc.Text
        DYform = Preview.DYformc.Text
        escform = Preview.escformc.Text
        FatorAjEsc = Preview.FatorAjEscc.Text
        ' escformdes converts drawing units to pixels, and every coordinate below is multiplied by
        ' it; for example escform 10 and FatorAjEsc 1.5 give 15 pixels per unit.
        escformdes = escform * FatorAjEsc
        ' deslangprev is an angular offset in degrees, and 180/ZG3 is half a tooth pitch; for
        ' example ZG3 20 gives 9.
        If RODAG3 = 1 Then
            desplXr = 0
            If Internayes = 1 Then 'rodag3 externa
                deslangprev = 0
            Else
                deslangprev = (180 / ZG3) 'rodag3 dece
            End If

            ' When PrevInvoyn is 1, the value set from Internayes is overridden: PrevInvoVao 1
            ' gives the half-pitch turn and any other value gives none.
            If PrevInvoyn = 1 Then                      'prev invo o ve vao
                If PrevInvoVao = 1 Then     'prev invo o ve vao
                    deslangprev = (180 / ZG3)
                Else
                    deslangprev = 0
                End If
            End If
        End If

        ' For wheel 2 with CkBox8 ticked, the drawing shifts right by the scaled centre distance
        ' ECReal and turns by half a pitch; otherwise it is drawn unshifted at the same centre as
        ' wheel 1.
        If RODAG3 = 2 Then
            If Preview.Monta_CkBox8.Checked = True Then
                desplXr = ECReal * escformdes
                deslangprev = (180 / ZG3)
            Else
                desplXr = 0
                deslangprev = 0
            End If
        End If

        ' CentroFormxPr is placed half the scaled centre distance left of x 300, so the midpoint
        ' between an unshifted wheel and one shifted by desplXr falls at x 300; for example ECReal
        ' 40 at scale 5 gives 200.
        If Preview.Monta_CkBox8.Checked = True Then
            If Preview.CheckBox2.Checked = True Then 'preview zoom
                CentroFormxPr = 300 - (ECReal / 2) * escformdes
            End If  'preview zoom
        End If 'preview zoomm

        ReDim Diam1(kk1)
        ReDim XF0(kk1)
        ReDim X1(kk1)
        ReDim Y1(kk1)
        ReDim X1matriz0(kk1)
        ReDim Y1matriz0(kk1)
        kkbase = 0
        kk = 0
        ReDim d2r(kk1)

        Dim rro2, alfaar, eevo, alfau, cotagdr0, alfa0r, ddr0, DDa0, inva0r, invau, phifratg3r, alfarpsir, alfafdr, Oor As Double
        Dim cotaainvr, alfaptgr, angrotr, inva0tangr, deltainvr, distinvr, deltaeevor As Double
        Dim px1, py1, pxu, pyu, pxr, pyr, alfap, betap, distdp As Double
        Dim f1, f2, f3, f4, eevo1 As Double

        ReDim X1escala(kk1)
        ReDim Y1escala(kk1)


        ' Point 0 lies on the outside diameter. At each diameter d, DBG3/d is the cosine of the
        ' local pressure angle, inva0r is its involute function tan a minus a, and invau is the
        ' helix angle at d obtained from tan(AHRADG3) times d/DPG3.
        Diam1(0) = DEG3
        ' deltainvr is the diameter step that reaches DIG3 after 100 steps; for example DEG3 100
        ' and DIG3 80 give 0.2.
        deltainvr = (DEG3 - DIG3) / kk1
        cotaainvr = DBG3 / Diam1(0)
        alfaar = Math.Acos(cotaainvr)
        inva0r = Math.Tan(alfaar) - alfaar
        invau = Math.Atan(Math.Tan(AHRADG3) * (Diam1(0) / DPG3)) 'ang hel diam X1
        eevo = Math.Tan(invau) - invau
        ' alfa0r is the polar angle of the flank measured from the X axis, which runs along the
        ' tooth centre. It is the half-tooth term (pi + 4 XG3 tan Alfarad)/(2 ZG3) plus evoapf
        ' minus the involute function at d, so it gets smaller as the diameter grows.
        alfa0r = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - inva0r
        ' Y1 scales the angle by the cube of the cosine of the local helix angle, then divides by
        ' its square and by cos AHRADG3, while X1 uses the plain angle; each step below repeats
        ' the same formula.
        Y1(0) = Diam1(0) * (Math.Sin(alfa0r * (Math.Pow(Math.Cos(invau), 3))) / Math.Pow(Math.Cos(invau), 2)) / 2 / Math.Cos(AHRADG3)
        X1(0) = Diam1(0) * Math.Cos(alfa0r) / 2     'raio - metade dente
        X1escala(0) = X1(0) * escformdes
        Y1escala(0) = Y1(0) * escformdes
        ' A diameter that drops below the base circle is clamped to DBG3 so that Acos gets a ratio
        ' of at most 1, and the first clamped step ends the loop. With DEG3 100, DIG3 80 and DBG3
        ' 90, step 50 lands on 90 and step 51 is clamped, so transp7 becomes 51. If DIG3 is not
        ' below DBG3, all 100 steps run and transp7 ends at 100.
        For kk = 1 To kk1
            Diam1(kk) = Diam1(0) - deltainvr * kk
            If Diam1(kk) < DBG3 Then
                Diam1(kk) = DBG3
                kkbase = 1
                transp8 = kkbase
            Else
                kkbase = 0

                transp7 = kk
            End If

            cotaainvr = DBG3 / Diam1(kk)
            alfaar = Math.Acos(cotaainvr)
            inva0r = Math.Tan(alfaar) - alfaar
            invau = Math.Atan(Math.Tan(AHRADG3) * (Diam1(kk) / DPG3))
            eevo = Math.Tan(invau) - invau
            alfa0r = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - inva0r
            Y1(kk) = Diam1(kk) * (Math.Sin(alfa0r * (Math.Pow(Math.Cos(invau), 3))) / Math.Pow(Math.Cos(invau), 2)) / 2 / Math.Cos(AHRADG3)
            X1(kk) = Diam1(kk) * Math.Cos(alfa0r) / 2     'raio - metade dente
            X1escala(kk) = X1(kk) * escformdes
            Y1escala(kk) = Y1(kk) * escformdes
            ' Index 0 is not copied into the shared arrays, which matches the drawing loop below
            ' starting at index 1.
            XF1escalaPRE(kk) = X1escala(kk)       'poupar contas
            YF1escalaPRE(kk) = Y1escala(kk)
            If kkbase = 1 Then
                If transp8 = 3 Then  'não usado
                    Exit For
                End If       'não usado

                ' tari is the polar angle of the last point above the base circle. Index 100 is
                ' placed on the root circle DIG3 at that same angle, giving a radial line down to
                ' the root.
                Dim tari As Single
                tari = Math.Atan(Y1(kk - 1) / X1(kk - 1))
                Y1escala(100) = (DIG3 / 2 * Math.Sin(tari)) * escformdes
                X1escala(100) = (DIG3 / 2 * Math.Cos(tari)) * escformdes
                XF1escalaPRE(100) = X1escala(100)
                YF1escalaPRE(100) = Y1escala(100)

                If Preview.CheckBox7.Checked = False Then  'correcçao formaD offset//perp à tang a r.basicoA.O
                End If

                ' Setting transp7 here brings the clamped base point into the drawing loop.
                ' transp11 to transp14 keep the last flank point above the base and the root point
                ' for the lead-in drawn later.
                transp7 = kk
                transp11 = XF1escalaPRE(kk - 1)
                transp12 = YF1escalaPRE(kk - 1)
                transp13 = XF1escalaPRE(100)
                transp14 = YF1escalaPRE(100)
                Exit For
            End If
        Next kk

        ' Each circle is drawn in its bounding square around the wheel centre (CentroFormxPr +
        ' DXform + desplXr, CentroFormypr + DYform), which every later point is also offset by.
        ' Rectangle holds integers, so the corners are rounded to whole pixels.
        rectangler.X = (-(DEG3 / 2) * escformdes) + CentroFormxPr + DXform + desplXr
        rectangler.Y = (-(DEG3 / 2) * escformdes) + CentroFormypr + DYform
        rectangler.Width = DEG3 * escformdes
        rectangler.Height = DEG3 * escformdes
        MyGraphicsr2.DrawArc(myPeng2ap, rectangler, 0, 360)

        rectangler.X = (-(DIG3 / 2) * escformdes) + CentroFormxPr + DXform + desplXr
        rectangler.Y = (-(DIG3 / 2) * escformdes) + CentroFormypr + DYform
        rectangler.Width = DIG3 * escformdes
        rectangler.Height = DIG3 * escformdes
        MyGraphicsr2.DrawArc(myPeng2ap, rectangler, 0, 360)

        If Preview.CheckBox9.Checked = True Then       'pre-bruto 
            rectangler.X = (-(DBG3 / 2) * escformdes) + CentroFormxPr + DXform + desplXr
            rectangler.Y = (-(DBG3 / 2) * escformdes) + CentroFormypr + DYform
            rectangler.Width = DBG3 * escformdes
            rectangler.Height = DBG3 * escformdes
            MyGraphicsr2.DrawArc(MyPeng0, rectangler, 0, 360)
        End If


        ' Each tooth turns the stored flank by angrot degrees: -360/ZG3 per tooth plus
        ' deslangprev, plus 180 for wheel 2. For example ZG3 20, tooth 3 and deslangprev 9 give
        ' -45 for wheel 1 and 135 for wheel 2.
        For dente As Double = 1 To ZG3
            transp6 = dente

            For ponto As Double = 1 To transp7
                transp9 = ponto
                x1a0 = XF1escalaPRE(ponto)
                y1a0 = YF1escalaPRE(ponto)
                If RODAG3 = 1 Then
                    angrot = -360 / ZG3 * dente + deslangprev + 0

                End If
                If RODAG3 = 2 Then
                    angrot = -360 / ZG3 * dente + deslangprev + 180

                End If

                Call Gira_pontos_1()

                ' X1 and Y1 are reused here for the rotated points. These are already in pixels
                ' because the stored profile was scaled, so the copy to X1escala adds no further
                ' scale.
                X1(ponto) = x1af
                Y1(ponto) = y1af
                X1escala(ponto) = X1(ponto)
                Y1escala(ponto) = Y1(ponto)

                ' The second line negates Y, reflecting the rotated flank across the horizontal
                ' axis to draw the opposite flank.
                If ponto >= 2 Then 'linha entre pontos
                    MyGraphicsr2.DrawLine(MyPeng21, X1escala(ponto - 1) + CentroFormxPr + DXform + desplXr, Y1escala(ponto - 1) + CentroFormypr + DYform, X1escala(ponto) + CentroFormxPr + DXform + desplXr, Y1escala(ponto) + CentroFormypr + DYform)
                    MyGraphicsr2.DrawLine(MyPeng21, X1escala(ponto - 1) + CentroFormxPr + DXform + desplXr, -1 * Y1escala(ponto - 1) + CentroFormypr + DYform, X1escala(ponto) + CentroFormxPr + DXform + desplXr, -1 * Y1escala(ponto) + CentroFormypr + DYform)
                End If 'fim linha entre pontos
            Next ponto

            ' This branch runs only when the root lies below the base circle, which is the case
            ' where transp11 to transp14 were filled, and CheckBox7 is clear. Both ends of the
            ' radial segment get the same tooth rotation as the flank and are drawn with their
            ' mirror.
            If DIG3 < DBG3 Then 'lead-in - Correcção formaD offset//perp à tang a r.basicoA.O
                If Preview.CheckBox7.Checked = False Then
                    'pontor2 antes  de rotacionar
                    x1a0 = transp11         '25122019 INV/EVO
                    y1a0 = transp12

                    If RODAG3 = 1 Then
                        angrot = -360 / ZG3 * transp6 + deslangprev + 0   'kk
                    End If
                    If RODAG3 = 2 Then
                        angrot = -360 / ZG3 * transp6 + deslangprev + 180   'kk
                    End If

                    Call Gira_pontos_1()

                    transp15 = x1af
                    transp16 = y1af


                    'pontor2 à prof DIG
                    x1a0 = transp13        '25122019 INV/EVO
                    y1a0 = transp14

                    If RODAG3 = 1 Then
                        angrot = -360 / ZG3 * transp6 + deslangprev + 0   'kk
                    End If

                    If RODAG3 = 2 Then
                        angrot = -360 / ZG3 * transp6 + deslangprev + 180   'kk
                    End If

                    Call Gira_pontos_1()

                    transp17 = x1af
                    transp18 = y1af


                    'fim ponto pontor2 à prof DIG
                    MyGraphicsr2.DrawLine(MyPeng02, transp15 + CentroFormxPr + DXform + desplXr, transp16 + CentroFormypr + DYform, transp17 + CentroFormxPr + DXform + desplXr, transp18 + CentroFormypr + DYform)
                    MyGraphicsr2.DrawLine(MyPeng02, transp15 + CentroFormxPr + DXform + desplXr, -1 * transp16 + CentroFormypr + DYform, transp17 + CentroFormxPr + DXform + desplXr, -1 * transp18 + CentroFormypr + DYform)

                End If 'fim lead-in  Correcção formaD offset//perp à tang a r.basicoA.O

            End If
        Next dente

        ' Here the root is drawn as a fillet instead, but only if the flank reached the base
        ' circle and the gap between the base and root radii exceeds RPG3; for example DBG3 90 and
        ' DIG3 80 give 5, so RPG3 must be below 5.
        If Preview.CheckBox7.Checked = True Then
            If kkbase = 1 Then

                If ((DBG3 - DIG3) / 2) > RPG3 Then
                    'lead-in 17022020

                    Dim Mn0, Zg0, Dpg0, Dig0, Dbg0, Alfa0, Beta0, SSoG0, Rpg0 As Double

                    Dim inv01r, r1xmnk, r2xmnk, inv02mnk, aar0mnk, aax0mnk, rreposmnk, Snaxmnk, zerogmnk2, tanalmnk, angmnk As Double
                    Dim d2mnk, passomnk As Double

                    Dim Xamat2(30), Yamat2(30), Xaeaanew(30), Yaeaanew(30), d1(30) As Double

                    Dim strmk1 As String
                    strmk1 = ""

                    Mn0 = Mn
                    Zg0 = ZG3
                    Dpg0 = DPG3
                    Dig0 = DIG3
                    Dbg0 = DBG3
                    Alfa0 = Alfa
                    Beta0 = Beta
                    SSoG0 = SSoG3
                    Rpg0 = RPG3

                    ' Radii run from the base radius d1(1) down to d1(30), the root radius plus
                    ' Rpg0, in 30 equal steps; for example 45 to 42 gives 0.1, so d2mnk goes 44.9,
                    ' 44.8, down to 42.0.
                    d1(1) = Dbg0 / 2
                    d1(30) = Dig0 / 2 + Rpg0
                    passomnk = (d1(1) - d1(30)) / 30
                    d2mnk = d1(1) - passomnk
                    inv01r = Math.Log((d1(1) - d1(30)) + 1) / 29

                    ' kk1 is reused as the fillet point counter, so it no longer holds the flank
                    ' step count after this loop.
                    For kk1 = 1 To 30

                        ' Dpg0/2 minus r1xmnk equals d1(30), so this clamp keeps the Acos ratio at
                        ' most 1 and the square root in aar0mnk non-negative, even when rounding
                        ' pushes d2mnk just below d1(30).
                        If d2mnk < d1(30) Then d2mnk = d1(30)
                        r1xmnk = Dpg0 / 2 - Dig0 / 2 - Rpg0
                        r2xmnk = Math.Acos((Dpg0 / 2 - r1xmnk) / d2mnk)
                        inv02mnk = (r1xmnk) * (Math.Tan(r2xmnk)) / (Dpg0 / 2) - Math.Tan(r2xmnk) + r2xmnk
                        aar0mnk = Math.Sqrt(d2mnk ^ 2 - (Dpg0 / 2 - r1xmnk) ^ 2)
                        aax0mnk = Math.Atan((Dpg0 / 2 - r1xmnk - (d2mnk ^ 2 / (Dpg0 / 2))) / aar0mnk)

                        ' rreposmnk uses the law-of-cosines form to give the distance from the
                        ' wheel centre to the point offset by Rpg0 from radius d2mnk, and angmnk
                        ' is that point's polar angle; Y is divided by cos AHRADG3, as for the
                        ' flank.
                        rreposmnk = Math.Sqrt(d2mnk ^ 2 + Rpg0 * (Rpg0 - (2 * d2mnk * Math.Sin(aax0mnk))))
                        Snaxmnk = Math.Atan((Math.Cos(aax0mnk) / (d2mnk / Rpg0 - Math.Sin(aax0mnk)))) + inv02mnk
                        zerogmnk2 = Dpg0 * Math.PI / Zg0 - SSoG0
                        tanalmnk = zerogmnk2 / 2 - (Dpg0 / 2 - Dig0 / 2) * Math.Tan(Alfa0 * Math.PI / 180) - Math.Tan(Math.PI / 4 - ((Math.PI / 2 * Math.Tan(Alfa0 * Math.PI / 180)) / Math.PI)) * Rpg0
                        angmnk = (57.29577951308232 * (Math.PI / Zg0 - tanalmnk / (Dpg0 / 2) - Snaxmnk)) * Math.PI / 180

                        Yamat2(kk1) = rreposmnk * Math.Sin(angmnk) / Math.Cos(AHRADG3) * escformdes
                        Xamat2(kk1) = rreposmnk * Math.Cos(angmnk) * escformdes

                        'preview troc 
                        strmk1 = strmk1 + CStr(Xamat2(kk1)) + "," + CStr(Yamat2(kk1)) + System.Environment.NewLine

                        If kk1 = 1 Then
                            transp15 = transp11
                            transp16 = -1 * transp12
                        Else
                            transp15 = Xamat2(kk1 - 1)
                            transp16 = -1 * Yamat2(kk1 - 1)
                        End If

                        transp17 = Xamat2(kk1)
                        transp18 = -1 * Yamat2(kk1)
                        ' X1troc slots 2 to 31 receive the fillet points with Y positive, because
                        ' it is negated twice. Slot 1 gets transp11/transp12 after the loop, so
                        ' the 31-point chain starts where the flank ends.
                        X1troc(kk1 + 1) = transp17
                        Y1troc(kk1 + 1) = -1 * transp18


                        d2mnk = d2mnk - passomnk
                    Next kk1

                    X1troc(1) = transp11
                    Y1troc(1) = transp12

                    Dim strok1 As String
                    strok1 = " "
                    Dim strocontap As String
                    strocontap = " "
                    Dim strok2 As String
                    strok2 = " "

                    ' For each position from 0 to ZG3, each of the 31 points is rotated twice with
                    ' the same angle: as (x, y) into slots 51 to 81 and as (x, -y) into slots 101
                    ' to 131, so X1troc must hold at least index 131.
                    For angmkones As Double = 0 To ZG3

                        For ponmk As Integer = 1 To 31
                            x1a0 = X1troc(ponmk)
                            y1a0 = 1 * Y1troc(ponmk)

                            If RODAG3 = 1 Then
                                angrot = -360 / ZG3 * angmkones + deslangprev + 0
                            End If
                            If RODAG3 = 2 Then
                                angrot = -360 / ZG3 * angmkones + deslangprev + 180
                            End If

                            Call Gira_pontos_1()

                            X1troc(50 + ponmk) = x1af
                            Y1troc(50 + ponmk) = y1af

                            x1a0 = 1 * X1troc(ponmk)
                            y1a0 = -1 * Y1troc(ponmk)

                            If RODAG3 = 1 Then
                                angrot = -360 / ZG3 * angmkones + deslangprev + 0
                            End If
                            If RODAG3 = 2 Then
                                angrot = -360 / ZG3 * angmkones + deslangprev + 180
                            End If

                            Call Gira_pontos_1()

                            X1troc(50 * 2 + ponmk) = x1af
                            Y1troc(50 * 2 + ponmk) = y1af

                            strocontap = strocontap + "ponto: " + CStr(ponmk) + " x50 = " + CStr(X1troc(50 + ponmk)) + " , y50 = " + CStr(Y1troc(50 + ponmk)) + " x100 = " + CStr(X1troc(50 * 2 + ponmk)) + " , y100 = " + CStr(Y1troc(50 * 2 + ponmk)) + System.Environment.NewLine
                        Next

                        strocontap = " "
                        ' Thirty segments join the 31 points of each set, with Y negated on
                        ' screen, which draws the fillet on both flanks.
                        For pont2 As Integer = 1 To 30
                            MyGraphicsr2.DrawLine(MyPenftg, X1troc(50 + pont2) + CentroFormxPr + DXform + desplXr, -1 * Y1troc(50 + pont2) + CentroFormypr + DYform, X1troc(50 + pont2 + 1) + CentroFormxPr + DXform + desplXr, -1 * Y1troc(50 + pont2 + 1) + CentroFormypr + DYform)
                            MyGraphicsr2.DrawLine(MyPenftg, X1troc(50 * 2 + pont2) + CentroFormxPr + DXform + desplXr, -1 * Y1troc(50 * 2 + pont2) + CentroFormypr + DYform, X1troc(50 * 2 + pont2 + 1) + CentroFormxPr + DXform + desplXr, -1 * Y1troc(50 * 2 + pont2 + 1) + CentroFormypr + DYform)
                        Next pont2
                    Next angmkones

                Else

                End If      'lead-in

            Else

            End If
        End If 'lead-in

        contag3 = 1

        ' The extra outline comes from Matrix_vao.txt or Matrix_acab.txt in the folder caminho,
        ' chosen by PrevInvoVao.
        If PrevInvoyn = 1 Then                      'prev invo o ve vao
            If PrevInvoVao = 1 Then     'vao 22072020
                Using datavao As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_vao.txt")

                    ' Each record is four lines, x1, y1, x2, y2 in drawing units, which are scaled
                    ' and placed at the wheel centre without negating Y. Peek is checked once per
                    ' record, so the file is expected to hold a multiple of four lines, and CSng
                    ' follows the current culture's decimal separator.
                    Do While datavao.Peek >= 0           'ate ao fim do ficheiro

                        transp20 = CSng(datavao.ReadLine())
                        transp21 = CSng(datavao.ReadLine())
                        transp22 = CSng(datavao.ReadLine())
                        transp23 = CSng(datavao.ReadLine())

                        myGraphicsr2.DrawLine(MyPeng21, transp20 * escformdes + CentroFormxPr + DXform + desplXr, transp21 * escformdes + CentroFormypr + DYform, transp22 * escformdes + CentroFormxPr + DXform + desplXr, transp23 * escformdes + CentroFormypr + DYform)

                    Loop
                End Using
            Else ' acaba 22072020
                Using dataacab As System.IO.StreamReader = System.IO.File.OpenText(caminho & "Matrix_acab.txt")

                    Do While dataacab.Peek >= 0           'ate ao fim do ficheiro

                        transp20 = CSng(dataacab.ReadLine())
                        transp21 = CSng(dataacab.ReadLine())
                        transp22 = CSng(dataacab.ReadLine())
                        transp23 = CSng(dataacab.ReadLine())

                        myGraphicsr2.DrawLine(MyPeng21, transp20 * escformdes + CentroFormxPr + DXform + desplXr, transp21 * escformdes + CentroFormypr + DYform, transp22 * escformdes + CentroFormxPr + DXform + desplXr, transp23 * escformdes + CentroFormypr + DYform)

                    Loop
                End Using
            End If
        End If  'prev invo o ve vao

        ' All pens created in this routine are disposed here; MyGraphicsr2 is shared and is not
        ' disposed here.
        myPen.Dispose()
        MyPenftg.Dispose()
        MyPeng02.Dispose()
        MyPeng2.Dispose()
        MyPeng21.Dispose()
        MyPeng2ap.Dispose()
        MyPeng0.Dispose()
        MyPeng1a.Dispose()

    End Sub

End Module
