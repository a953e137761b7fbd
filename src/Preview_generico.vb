Module Preview_generico
    Sub Redesenha_preview_generico()
        'List of variables
        'alfarad = angle at diameter B2=AB2=Be2 / Beta = angle at diameter Bg / angrot= auxilary angle for mesh the drawing
        'DEG3 = external diameter /DIG3 = internal diameter /DBG3 = base diameter  /alfaG = angle of cylynder or conical pressure  / betaG = helix angle
        'ZG3 = number of teeth  / X2 = Angle for circle division  / XG3= profile modification / RPG3= polish tool tip radiuse

        Dim CorVerde As New Pen(Color.Green, 1)
        Dim CorVermelha As New Pen(Color.Red, 2)
        ' With the checkbox ticked the red pen is kept. Otherwise the pen takes the gear colour,
        ' green for RODAG3 = 1 and blue for 2, and any other value keeps the red default. The same
        ' rule applies to the pens below.
        If Preview.CheckBox4.Checked = True Then
            CorVermelha.Dispose() : CorVermelha = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then CorVermelha.Dispose() : CorVermelha = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then CorVermelha.Dispose() : CorVermelha = New Pen(Color.Blue, 1)
        End If


        Dim CorVermelhatransparente As New Pen(Color.Red, 2)
        If Preview.CheckBox4.Checked = True Then
            CorVermelhatransparente.Dispose() : CorVermelhatransparente = New Pen(Color.Red, 2)
        Else
            If RODAG3 = 1 Then CorVermelhatransparente.Dispose() : CorVermelhatransparente = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then CorVermelhatransparente.Dispose() : CorVermelhatransparente = New Pen(Color.Blue, 1)
        End If

        Dim CorLaranja As New Pen(Color.Orange, 2)


        If Preview.CheckBox3.Checked = True Then
            CorLaranja.Dispose() : CorLaranja = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then CorLaranja.Dispose() : CorLaranja = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then CorLaranja.Dispose() : CorLaranja = New Pen(Color.Blue, 1)
        End If

        Dim CorLaranjatransparente As New Pen(Color.Orange, 2)
        If Preview.CheckBox3.Checked = True Then
            CorLaranjatransparente.Dispose() : CorLaranjatransparente = New Pen(Color.Orange, 2)
        Else
            If RODAG3 = 1 Then CorLaranjatransparente.Dispose() : CorLaranjatransparente = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then CorLaranjatransparente.Dispose() : CorLaranjatransparente = New Pen(Color.Blue, 1)
        End If

        Dim CorAzul As New Pen(Color.LightBlue, 2)

        If Preview.CheckBox5.Checked = True Then
            CorAzul.Dispose() : CorAzul = New Pen(Color.LightBlue, 2)
        Else
            If RODAG3 = 1 Then CorAzul.Dispose() : CorAzul = New Pen(Color.Green, 1)
            If RODAG3 = 2 Then CorAzul.Dispose() : CorAzul = New Pen(Color.Blue, 1)
        End If

        Dim CorCinzenta As New Pen(Color.LightGreen, 1)
        Dim CorTranspgreen As Pen
        If RODAG3 = 1 Then CorTranspgreen = New Pen(Color.Green, 1)
        If RODAG3 = 2 Then CorTranspgreen = New Pen(Color.Blue, 1)


        ' numberofpointsprofile = total number of points
        ' DYform = vertical off set of the tool sign preview   / escform = scale factor for tool sign preview    / DXform = horizontal off set of the tool sign preview
        ' FatorAjEsc = Factor to adjust the external tool sign to bother the teeth inner fillet
        ' escformdes = final scale factor for tool sign preview
        Dim numberofpointsprofile As Integer
        Dim desloftoolsign As Single
        numberofpointsprofile = 100
        ' A box that holds non-numeric text keeps the previous value.
        If IsNumeric(Preview.DXformc.Text) Then DXform = Preview.DXformc.Text  'DXform is in the graphics horizontal direction
        If IsNumeric(Preview.DYformc.Text) Then DYform = Preview.DYformc.Text  'DYform is in the graphics vertical direction
        If IsNumeric(Preview.escformc.Text) Then escform = Preview.escformc.Text
        If IsNumeric(Preview.FatorAjEscc.Text) Then FatorAjEsc = Preview.FatorAjEscc.Text
        ' The final preview scale is the product of both fields. escform = 2 and FatorAjEsc = 1.5
        ' give 3.
        escformdes = escform * FatorAjEsc

        If RODAG3 = 1.0 Then
            desloftoolsign = 0.0 ' The tool sign only exists in the version with pressure angle
            deslangprev = 0
        End If
        If RODAG3 = 2.0 Then
            If Preview.Monta_CkBox8.Checked = True Then
                ' When the checkbox is ticked, the figure shifts by ECReal at preview scale and
                ' the teeth rotate by half a pitch, 180/Z2 degrees. Z2 = 20 gives 9°.
                desloftoolsign = ECReal * escformdes 'If the number of teeth is odd, the tool sign must be displaced one space 
                deslangprev = 180 / Z2
            Else
                desloftoolsign = 0.0
                deslangprev = 0
            End If
        End If

        Dim ramanglev(numberofpointsprofile), p1(numberofpointsprofile), xa(numberofpointsprofile) As Single
        Dim M1 = 0
        Dim INVramanglerad, angle2, COSangle2, XF1, angle1, INVX11 As Double
        Dim XF1ramescala(numberofpointsprofile), YF1ramescala(numberofpointsprofile) As Single
        Dim Z1 As Single

        ' --- calculus before starting --- (almost equal to Draw_gear.vb
        ' Below is the drawing itself. 
        '--Draw profile---


        ramanglev(0) = DEG3  ' This variable rotates the external diameter radius at every point
        ' This is the diameter step per profile point. For example, DEG3 = 100 and DIG3 = 80 give
        ' 0.2, so 100 steps end exactly at DIG3 unless the base circle is met first.
        Dim varrdpas As Double = (DEG3 - DIG3) / numberofpointsprofile
        ' inv(a) = tan a - a at the current diameter. It needs the diameter ≥ DBG3 so that
        ' COSangle2 ≤ 1.
        COSangle2 = DBG3 / ramanglev(0)
        angle2 = Math.Acos(COSangle2)
        INVramanglerad = Math.Tan(angle2) - angle2
        angle1 = Math.Atan(Math.Tan(Betarad) * (ramanglev(0) / DPG3))   ' angle1 is the pitch angle at the several radius of the teeth
        INVX11 = Math.Tan(angle1) - angle1
        ' Half tooth angle at this diameter is (π + 4·XG3·tan α)/(2·ZG3) + evoapf - inv(angle2).
        ' With XG3 = 0 and ZG3 = 20 the first term is π/40.
        XF1 = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - INVramanglerad
        ' Here below are the points of maximum and minimum diameters
        p1(0) = ramanglev(0) / 2 * (Math.Sin(XF1 * (Math.Cos(angle1)) ^ 3) / (Math.Cos(angle1)) ^ 2)
        xa(0) = ramanglev(0) / 2 * Math.Cos(XF1)
        XF1ramescala(0) = p1(0) * (escformdes)
        YF1ramescala(0) = xa(0) * (escformdes)
        For i1 = 1 To numberofpointsprofile
            ramanglev(i1) = ramanglev(0) - varrdpas * i1
            ' The involute only exists outside the base circle, and Acos(DBG3 / radius) needs
            ' radius ≥ DBG3. The first radius below the base is clamped to DBG3, that point is
            ' kept as the flank end, and the loop stops.
            If (ramanglev(i1) < DBG3) Then
                ramanglev(i1) = DBG3
                M1 = 1
                transp8 = M1
            End If
            COSangle2 = DBG3 / ramanglev(i1)
            angle2 = Math.Acos(COSangle2)
            INVramanglerad = Math.Tan(angle2) - angle2
            angle1 = Math.Atan(Math.Tan(Betarad) * (ramanglev(i1) / DPG3))   ' angle1 is the pitch angle at the several radius of the teeth
            INVX11 = Math.Tan(angle1) - angle1
            XF1 = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - INVramanglerad
            p1(i1) = ramanglev(i1) / 2 * (Math.Sin(XF1 * (Math.Cos(angle1)) ^ 3) / (Math.Cos(angle1)) ^ 2)
            xa(i1) = ramanglev(i1) / 2 * Math.Cos(XF1)
            XF1ramescala(i1) = p1(i1) * (escformdes)
            YF1ramescala(i1) = xa(i1) * (escformdes)
            XF1escalaPRE(i1) = XF1ramescala(i1)
            YF1escalaPRE(i1) = YF1ramescala(i1)

            If M1 = 1 Then
                ' Z1 is the polar angle of the last point above the base circle. The root point at
                ' 137-138 lies on the same ray at radius DIG3/2, so the joining segment is radial.
                Z1 = Math.Atan(xa(i1 - 1) / p1(i1 - 1))
                ' The root point always goes into slot 100, whatever i1 the loop stopped at.
                YF1ramescala(100) = (DIG3 / 2 * escformdes) * Math.Sin(Z1)
                XF1ramescala(100) = (DIG3 / 2 * escformdes) * Math.Cos(Z1)
                XF1escalaPRE(100) = XF1ramescala(100)
                YF1escalaPRE(100) = YF1ramescala(100)

                ' Here below are the non dependent variable values for posterior rotation and trasnlation
                transp7 = i1
                transp11 = XF1escalaPRE(i1 - 1)
                transp12 = YF1escalaPRE(i1 - 1)
                transp13 = XF1escalaPRE(100)
                transp14 = YF1escalaPRE(100)
                ' Variable transp8 only must have the a value = 1 at the last i1 cycle, this is transition point
                Exit For
            End If
        Next i1
        If M1 = 0 Then
            ' The profile never reached the base circle, so the flank ends at the last point.
            transp7 = numberofpointsprofile
            transp11 = XF1escalaPRE(numberofpointsprofile - 1)
            transp12 = YF1escalaPRE(numberofpointsprofile - 1)
            transp13 = XF1escalaPRE(numberofpointsprofile)
            transp14 = YF1escalaPRE(numberofpointsprofile)
        End If

        Dim circ0 As Rectangle      ' It corresponds to the D external circle in the preview windows
        ' Rectangle fields are Integer, so the scaled circle bounds round to whole pixels.
        circ0.X = -(DEG3 / 2) * escformdes + centroformx + DXform + desloftoolsign
        circ0.Y = -(DEG3 / 2) * escformdes + centroformy + DYform
        circ0.Width = DEG3 * escformdes
        circ0.Height = DEG3 * escformdes
        myGraphicsr2.DrawArc((CorAzul), circ0, 0.0, 360)
        Dim circ1 As Rectangle      ' It corresponds to the D internal circle in the preview windows
        circ1.X = -(DIG3 / 2) * escformdes + centroformx + DXform + desloftoolsign
        circ1.Y = -(DIG3 / 2) * escformdes + centroformy + DYform
        circ1.Width = DIG3 * escformdes
        circ1.Height = DIG3 * escformdes
        myGraphicsr2.DrawArc((CorAzul), circ1, 0.0, 360)
        ' The base circle is only drawn when CheckBox9 is ticked, using the light green pen.
        If Preview.CheckBox9.Checked = True Then
            Dim circ2 As Rectangle      ' It corresponds to the D base circle in the preview windows
            circ1.X = -(DBG3 / 2) * escformdes + centroformx + DXform + desloftoolsign
            circ1.Y = -(DBG3 / 2) * escformdes + centroformy + DYform
            circ1.Width = DBG3 * escformdes
            circ1.Height = DBG3 * escformdes
            myGraphicsr2.DrawArc((CorCinzenta), circ1, 0.0, 360)
        End If


        '----------------------------------------------------------------------------------
        For loope = 1.0 To ZG3     ' Start the cycle of 56 dentes
            ' Rotate 56 Z1 that represents one half tooth

            transp6 = loope

            For loopt = 1.0 To Math.Min(transp7 + 1, numberofpointsprofile)  ' Start the cycle of pontos for the teeth
                ' Below only is presented the rotation cycle when is to generate the complete tooth because the tooth flank does not reach the tooth tip diameter
                ' The flank could have reached the diamater but the value of XG3 polyshed profile modification was excessive 

                ' Here below are the non dependent variable values for posterior rotation and trasnlation
                transp9 = loopt
                ' The point after the last flank point is the root point kept in slot 100.
                x1a0 = XF1escalaPRE(If(loopt > transp7, 100, loopt))
                y1a0 = YF1escalaPRE(If(loopt > transp7, 100, loopt))

                ' The tooth pitch is 360/ZG3 degrees. ZG3 = 20 gives -18° per tooth, and tooth ZG3
                ' lands one full turn from the start, plus deslangprev.
                angrot = (-360 / ZG3) * loope + deslangprev     ' Generates the rotation angle of every tooth

                ' Gira_pontos_1 takes x1a0, y1a0 and angrot and gives back x1af, y1af through
                ' shared variables. All three inputs must be set before every call.
                Gira_pontos_1()  ' Executes de logic that turns a point to other point by angulos y and rotating a center of origin es (xpv,ypv)
                ' x1af and y1af are the vectors corresponding to the basic points of involute profile
                p1(loopt) = x1af                  ' Here are included the adjustment factors
                xa(loopt) = y1af                  ' Here are included the adjustment factors
                XF1ramescala(loopt) = p1(loopt)
                YF1ramescala(loopt) = xa(loopt)
                ' Next lines trace automaticaly the lines between points (the cycle for points ends at Edge.vb)
                If loopt >= 2 Then
                    ' One call draws the right flank and the next mirrors it by negating X. Y is
                    ' negated because screen Y grows downward.
                    myGraphicsr2.DrawLine(CorLaranjatransparente, XF1ramescala(loopt - 1) + centroformx + DXform + desloftoolsign, -1 * YF1ramescala(loopt - 1) + centroformy + DYform, XF1ramescala(loopt) + centroformx + DXform + desloftoolsign, -1 * YF1ramescala(loopt) + centroformy + DYform)
                    myGraphicsr2.DrawLine(CorLaranjatransparente, -1 * XF1ramescala(loopt - 1) + centroformx + DXform + desloftoolsign, -1 * YF1ramescala(loopt - 1) + centroformy + DYform, -1 * XF1ramescala(loopt) + centroformx + DXform + desloftoolsign, -1 * YF1ramescala(loopt) + centroformy + DYform)
                End If
            Next


            ' Trace the drawing of curve between Basic points and edge radio curvature.*
            If Preview.CheckBox7.Checked = False Then
                ' Here below are the non dependent variable values for posterior rotation and translation
                x1a0 = transp11
                y1a0 = transp12
                ' The line below generates the rotation angle (angrot) of every tooth
                angrot = (-360 / ZG3) * transp6 + deslangprev

                'INT rotation
                Gira_pontos_1()
                transp15 = x1af
                transp16 = y1af
                x1a0 = transp13
                y1a0 = transp14
                angrot = (-360 / ZG3) * transp6 + deslangprev

                'EXT rotation

                Gira_pontos_1()
                transp17 = x1af
                transp18 = y1af

                myGraphicsr2.DrawLine(CorVermelhatransparente, transp15 + centroformx + DXform + desloftoolsign, -1 * transp16 + centroformy + DYform, transp17 + centroformx + DXform + desloftoolsign, -1 * transp18 + centroformy + DYform)
                myGraphicsr2.DrawLine(CorVermelhatransparente, -1 * transp15 + centroformx + DXform + desloftoolsign, -1 * transp16 + centroformy + DYform, -1 * transp17 + centroformx + DXform + desloftoolsign, -1 * transp18 + centroformy + DYform)
            End If
        Next


        If Preview.CheckBox7.Checked = True Then
            If M1 = 1 Then
                ' The trochoidal fillet is only drawn when the gap between the base and root radii
                ' is larger than the tool tip radius. Otherwise a rounded arc is drawn.
                If ((DBG3 - DIG3) / 2 > RPG3) Then
                    Dim svec(30), XSp(30), YSp(30) As Double
                    Dim cabecalho As String = ""
                    Dim modulo As Double
                    Dim zsp As Double
                    Dim DPG3sp2 As Double
                    Dim DIG3sp2 As Double
                    Dim DBG3sp2 As Double
                    Dim AlfaRad2 As Double
                    Dim BetaRad2 As Double
                    Dim SSoG3sp2 As Double
                    Dim RPG3sp2 As Double
                    Dim raiosp, fik, AlfaG, invAlfaG, hpG3, betaG, aG3, thetaG, X2, Theta2d, theta2f As Double
                    modulo = Mn
                    zsp = ZG3
                    DPG3sp2 = DPG3
                    DIG3sp2 = DIG3
                    DBG3sp2 = DBG3
                    AlfaRad2 = Alfa
                    BetaRad2 = Beta
                    SSoG3sp2 = SSoG3
                    RPG3sp2 = RPG3
                    Const pi As Double = Math.PI
                    ' The fillet runs from the base radius (svec(1)) down to root radius plus tip
                    ' radius (svec(30)) in 30 steps. DBG3 = 90, DIG3 = 80 and RPG3 = 2 give 45 to
                    ' 42 in steps of 0.1.
                    svec(1) = (DBG3sp2) / 2
                    svec(30) = DIG3sp2 / 2 + RPG3sp2
                    Dim passosp As Double = (svec(1) - svec(30)) / 30
                    raiosp = svec(1) - passosp
                    Dim sp1 As Double
                    sp1 = Math.Log(svec(1) - svec(30) + 1) / 29
                    Dim linhas As String
                    Dim linha As String
                    ' Calculation of points from DIG3 + 3 up to tool tip at diameter Db

                    '-----Vectors for tooth space calculations: XSp(i), YSp(i)
                    Dim nc1 As Integer
                    For nc1 = 1 To 30
                        ' This clamp keeps raiosp from dropping below svec(30) through rounding
                        ' after the last step. Without it Acos and Sqrt below would return NaN.
                        If raiosp < svec(30) Then raiosp = svec(30)
                        fik = (DPG3sp2 / 2) - (DIG3sp2 / 2) - RPG3sp2
                        ' DPG3sp2/2 - fik equals DIG3sp2/2 + RPG3sp2, which is svec(30), so the
                        ' Acos argument stays at or below 1 only because the clamp above keeps
                        ' raiosp at or above svec(30).
                        AlfaG = Math.Acos(((DPG3sp2 / 2) - fik) / raiosp)
                        ' angle of pressure at tool tip radius
                        invAlfaG = fik * Math.Tan(AlfaG) / (DPG3sp2 / 2) - Math.Tan(AlfaG) + AlfaG
                        ' hpG3 is 0 at raiosp = svec(30). The division in betaG then gives an
                        ' infinity, which Math.Atan turns into ±π/2 as long as svec(30) differs
                        ' from DPG3sp2/2.
                        hpG3 = Math.Sqrt(raiosp ^ 2 - ((DPG3sp2 / 2) - fik) ^ 2)
                        betaG = Math.Atan(((DPG3sp2 / 2) - fik - (raiosp ^ 2) / ((DPG3sp2 / 2))) / hpG3)
                        aG3 = Math.Sqrt(raiosp ^ 2 + RPG3sp2 * (RPG3sp2 - 2 * raiosp * Math.Sin(betaG)))
                        thetaG = Math.Atan(Math.Cos(betaG) / (raiosp / RPG3sp2 - Math.Sin(betaG))) + invAlfaG
                        X2 = ((DPG3sp2 * pi) / zsp) - SSoG3sp2
                        ' AlfaRad2 holds Alfa in degrees, so it is converted to radians here.
                        Theta2d = (X2 / 2) - ((DPG3sp2 / 2) - (DIG3sp2 / 2)) * Math.Tan(AlfaRad2 * pi / 180) - Math.Tan(pi / 4 - (pi / 2) * Math.Tan(AlfaRad2 * pi / 180) / pi) * RPG3sp2
                        ' The factors 180/pi and pi/180 cancel, so theta2f stays in radians.
                        theta2f = (180 / pi) * ((pi / zsp) - Theta2d / (DPG3sp2 / 2) - thetaG) * pi / 180
                        XSp(nc1) = aG3 * Math.Sin(theta2f) * escformdes
                        YSp(nc1) = aG3 * Math.Cos(theta2f) * escformdes
                        cabecalho = cabecalho & XSp(nc1) & "," & YSp(nc1) & System.Environment.NewLine
                        If nc1 = 1 Then
                            ' The first fillet segment starts at the last involute point, so the
                            ' fillet joins the flank.
                            transp15 = transp11
                            transp16 = -1 * transp12
                        Else
                            transp15 = XSp(nc1 - 1)
                            transp16 = -1 * YSp(nc1 - 1)
                        End If

                        transp17 = XSp(nc1)
                        transp18 = -1 * YSp(nc1)
                        ' Slots 2 to 31 hold the fillet points and slot 1 holds the flank end. Y
                        ' is stored with its original sign.
                        X1troc(nc1 + 1) = transp17
                        Y1troc(nc1 + 1) = -1 * transp18
                        raiosp = raiosp - passosp
                    Next
                    X1troc(1) = transp11
                    Y1troc(1) = transp12

                    linhas = " "
                    linha = " "
                    ' Rotation of space points and plot of space profiles
                    Dim loopsp As Double

                    ' Rotate 56 Z1 that represents one half tooth
                    For loopsp = 0 To ZG3

                        ' Start the cycle of pontos for the space profile

                        For loopt = 1 To 31
                            x1a0 = X1troc(loopt)
                            y1a0 = 1 * Y1troc(loopt)
                            ' The line below generates the rotation angle (angrot) of every tooth
                            angrot = (-360 / ZG3) * loopsp + deslangprev

                            'INT rotation
                            Gira_pontos_1()

                            ' Rotated right-hand fillets go in slots 51-81 and mirrored ones in
                            ' 101-131. These ranges must not overlap slots 1-31, which are reread
                            ' for every tooth.
                            X1troc(50 + loopt) = x1af
                            Y1troc(50 + loopt) = y1af

                            x1a0 = -1 * X1troc(loopt)
                            y1a0 = 1 * Y1troc(loopt)
                            ' The line below generates the rotation angle (angrot) of every tooth
                            angrot = (-360 / ZG3) * loopsp + deslangprev

                            'EXT rotation
                            Gira_pontos_1()

                            X1troc(100 + loopt) = x1af
                            Y1troc(100 + loopt) = y1af
                        Next
                        ' Thirty segments join the 31 points of each fillet.
                        For loopt = 1 To 30
                            myGraphicsr2.DrawLine(CorVermelha, X1troc(50 + loopt) + centroformx + DXform + desloftoolsign, -1 * Y1troc(50 + loopt) + centroformy + DYform, X1troc(50 + loopt + 1) + centroformx + DXform + desloftoolsign, -1 * Y1troc(50 + loopt + 1) + centroformy + DYform)
                            myGraphicsr2.DrawLine(CorVermelha, X1troc(100 + loopt) + centroformx + DXform + desloftoolsign, -1 * Y1troc(100 + loopt) + centroformy + DYform, X1troc(100 + loopt + 1) + centroformx + DXform + desloftoolsign, -1 * Y1troc(100 + loopt + 1) + centroformy + DYform)
                        Next

                    Next
                Else
                    ' RPG3 radius rounding for gullet bottom is greater the (DBG3-DIG3)/2
                    ' From DIG3 begins the gullet that is rounded

                    Dim HRPG3, alfapenG3, betapenG3, LRPG3, DLRPG3 As Double
                    ' DRPG3 is the radius of the circle carrying the tip centre. In this branch
                    ' (DBG3 - DIG3)/2 ≤ RPG3, so DRPG3 ≥ DBG3/2 and the Sqrt stays real.
                    Dim DRPG3 As Double = DIG3 / 2 + RPG3                     'raio auxiliar para fazer o desenho
                    HRPG3 = Math.Sqrt(DRPG3 ^ 2 - (DBG3 / 2) ^ 2)      'altura da parte ja calculada
                    alfapenG3 = (HRPG3 - RPG3)   ' abertura do circulo no ponta no topo do dente
                    betapenG3 = Math.Atan(alfapenG3 / (DBG3 / 2))  ' angulo da inclinacao da ultima recta
                    LRPG3 = Math.Sqrt(alfapenG3 ^ 2 + (DBG3 / 2) ^ 2)  ' Distancia entre o centro a polir da ponta e o ponto inicial
                    DLRPG3 = LRPG3 * 2
                    ' LRPG3 ≥ DBG3/2, so GDP1G3 ≤ 1 and Acos stays defined.
                    Dim GDP1G3 As Double = DBG3 / DLRPG3    ' Defines the point at the involute base circle
                    Dim P1aparG3 As Double = Math.Acos(GDP1G3)   ' This is the non generated point at the involute base circle
                    Dim sp1G3 As Double = Math.Tan(P1aparG3) - P1aparG3        ' sp1G3 is the non generated point at the involute base circle
                    ' -- Calculates the cutter center line that begins at the base diameter --
                    Dim XPG3 As Double = Math.Atan(Math.Tan(Betarad) * (DLRPG3 / DPG3))
                    Dim alfar1dipG3 As Double = Math.Tan(XPG3) - XPG3     ' angle at the base circle (same as the gear diameters)
                    Dim angr1G3 As Double = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - sp1G3
                    Dim XCp1G3 As Double = DLRPG3 * (Math.Sin(angr1G3 * Math.Cos(XPG3) ^ 3) / Math.Cos(XPG3) ^ 2) / 2
                    Dim YCp1G3 As Double = DLRPG3 * Math.Cos(angr1G3) / 2
                    Dim angrx As Double = Math.Atan(XCp1G3 / YCp1G3)

                    ' Variable used only in the preview figure
                    Dim centrox1 As Single = RPG3 * Math.Cos(betapenG3 - angrx) + XCp1G3
                    Dim centroy1 As Single = RPG3 * Math.Sin(betapenG3 - angrx) + YCp1G3
                    ' Arc angles are in degrees, as Graphics.DrawArc needs, measured clockwise on
                    ' screen. The mirrored arc uses 360 minus the same angles.
                    Dim centrox2 As Single = 180 + (betapenG3 - angrx) * 180 / Math.PI
                    Dim centroy2 As Single = 180 + Math.Atan(centroy1 / centrox1) * 180 / Math.PI
                    Dim centrox3 As Single = 360 - (betapenG3 - angrx) * 180 / Math.PI
                    Dim centroy3 As Single = 360 - Math.Atan(centroy1 / centrox1) * 180 / Math.PI

                    'center drawing
                    Dim circ11 As Rectangle
                    circ11.X = ((centrox1) - RPG3) * escformdes + centroformx + DXform + desloftoolsign
                    circ11.Y = -((centroy1) + RPG3) * escformdes + centroformy + DYform
                    circ11.Width = 2 * RPG3 * escformdes
                    circ11.Height = 2 * RPG3 * escformdes

                    Dim circ111 As Rectangle
                    ' The mirrored arc centre is at -centrox1, matching the negated X of the left
                    ' flank.
                    circ111.X = -((centrox1) + RPG3) * escformdes + centroformx + DXform + desloftoolsign
                    circ111.Y = -((centroy1) + RPG3) * escformdes + centroformy + DYform
                    circ111.Width = 2 * RPG3 * escformdes
                    circ111.Height = 2 * RPG3 * escformdes

                    myGraphicsr2.DrawArc(CorVermelha, circ11, centrox2, centrox2 - centroy2)
                    myGraphicsr2.DrawArc(CorVermelha, circ111, centrox3, centrox3 - centroy3)
                End If
            Else
                ' RPG3 radius rounding for gullet bottom
                ' From DIG3 begins the gullet that is rounded

                Dim HRPG3, alfapenG3, betapenG3, LRPG3, DLRPG3 As Double
                ' This is the same arc construction as above. It is used when the profile never
                ' reached the base circle (M1 = 0).
                Dim DRPG3 As Double = DIG3 / 2 + RPG3                     'raio auxiliar para fazer o desenho
                HRPG3 = Math.Sqrt(DRPG3 ^ 2 - (DBG3 / 2) ^ 2)      'altura da parte ja calculada
                alfapenG3 = (HRPG3 - RPG3)   ' abertura do circulo no ponta no topo do dente
                betapenG3 = Math.Atan(alfapenG3 / (DBG3 / 2))  ' angulo da inclinacao da ultima recta
                LRPG3 = Math.Sqrt(alfapenG3 ^ 2 + (DBG3 / 2) ^ 2)  ' Distancia entre o centro a polir da ponta e o ponto inicial
                DLRPG3 = LRPG3 * 2
                Dim GDP1G3 As Double = DBG3 / DLRPG3    ' Defines the point at the involute base circle
                Dim P1aparG3 As Double = Math.Acos(GDP1G3)   ' This is the non generated point at the involute base circle
                Dim sp1G3 As Double = Math.Tan(P1aparG3) - P1aparG3        ' sp1G3 is the non generated point at the involute base circle
                ' -- Calculates the cutter center line that begins at the base diameter --
                Dim XPG3 As Double = Math.Atan(Math.Tan(Betarad) * (DLRPG3 / DPG3))
                Dim alfar1dipG3 As Double = Math.Tan(XPG3) - XPG3     ' angle at the base circle (same as the gear diameters)
                Dim angr1G3 As Double = (Math.PI + 4 * XG3 * Math.Tan(Alfarad)) / (ZG3 * 2) + evoapf - sp1G3
                Dim XCp1G3 As Double = DLRPG3 * (Math.Sin(angr1G3 * Math.Cos(XPG3) ^ 3) / Math.Cos(XPG3) ^ 2) / 2
                Dim YCp1G3 As Double = DLRPG3 * Math.Cos(angr1G3) / 2
                Dim angrx As Double = Math.Atan(XCp1G3 / YCp1G3)

                ' Variable used only in the preview figure
                Dim centrox1 As Single = RPG3 * Math.Cos(betapenG3 - angrx) + XCp1G3
                Dim centroy1 As Single = RPG3 * Math.Sin(betapenG3 - angrx) + YCp1G3
                Dim centrox2 As Single = 180 + (betapenG3 - angrx) * 180 / Math.PI
                Dim centroy2 As Single = 180 + Math.Atan(centroy1 / centrox1) * 180 / Math.PI
                Dim centrox3 As Single = 360 - (betapenG3 - angrx) * 180 / Math.PI
                Dim centroy3 As Single = 360 - Math.Atan(centroy1 / centrox1) * 180 / Math.PI

                'center drawing
                Dim circ11 As Rectangle
                circ11.X = ((centrox1) - RPG3) * escformdes + centroformx + DXform + desloftoolsign
                circ11.Y = -((centroy1) + RPG3) * escformdes + centroformy + DYform
                circ11.Width = 2 * RPG3 * escformdes
                circ11.Height = 2 * RPG3 * escformdes

                Dim circ111 As Rectangle
                circ111.X = -((centrox1) + RPG3) * escformdes + centroformx + DXform + desloftoolsign
                circ111.Y = -((centroy1) + RPG3) * escformdes + centroformy + DYform
                circ111.Width = 2 * RPG3 * escformdes
                circ111.Height = 2 * RPG3 * escformdes

                myGraphicsr2.DrawArc(CorVermelha, circ11, centrox2, centrox2 - centroy2)
                myGraphicsr2.DrawArc(CorVermelha, circ111, centrox3, centrox3 - centroy3)
            End If
        End If
        CorVerde.Dispose()
        CorVermelha.Dispose()
        CorVermelhatransparente.Dispose()
        CorLaranja.Dispose()
        CorLaranjatransparente.Dispose()
        CorAzul.Dispose()
        CorCinzenta.Dispose()
        If CorTranspgreen IsNot Nothing Then CorTranspgreen.Dispose()
        contag3 = 1.0
    End Sub
End Module
