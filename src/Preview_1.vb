''' <summary>
''' Draws a scaled preview of a gear outline on myGraphicsr2 when Preview.CheckBox1 is checked. It
''' samples one tooth flank from the outer diameter inward, mirrors it about the vertical axis and
''' draws it. It then copies the flank and its radial root line around the gear with Gira_pontos_1,
''' draws the outer, root and optional base circles, and can add a root fillet as a 30-point curve
''' or a circular arc. Stages pass data through module-level state: XF1escalaPRE holds the unrotated
''' flank, transp7 and transp11–transp14 carry the loop bound and root-line endpoints, and x1a0,
''' y1a0 and angrot are set before each Gira_pontos_1 call, with the result read back from x1af and
''' y1af. The flank loop must therefore run before the rotated copies and the fillet.
''' </summary>
Module Preview_1

    Public Sub Redesenha_preview_1()

        ' Nothing is drawn and no pen is created unless CheckBox1 is checked.
        If Preview.CheckBox1.Checked = True Then

            Dim myPen As System.Drawing.Pen
            myPen = New System.Drawing.Pen(System.Drawing.Color.Green, 1)

            ' The root-line pens (4, 4b) and flank pens (3, 3b) become wider coloured pens when
            ' their checkbox is ticked and otherwise fall back to the 1 px green pen; the b
            ' variants draw the rotated teeth.
            Dim myPen4 As System.Drawing.Pen

            If Preview.CheckBox4.Checked = True Then
                myPen4 = New System.Drawing.Pen(System.Drawing.Color.Red, 2)
            Else
                myPen4 = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
            End If

            Dim myPen4b As System.Drawing.Pen

            If Preview.CheckBox4.Checked = True Then
                myPen4b = New System.Drawing.Pen(System.Drawing.Color.Red, 2)
            Else
                myPen4b = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
            End If

            Dim myPen3 As System.Drawing.Pen

            If Preview.CheckBox3.Checked = True Then
                myPen3 = New System.Drawing.Pen(System.Drawing.Color.Orange, 2)
            Else
                myPen3 = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
            End If

            Dim myPen3b As System.Drawing.Pen

            If Preview.CheckBox3.Checked = True Then
                myPen3b = New System.Drawing.Pen(System.Drawing.Color.Orange, 2)
            Else
                myPen3b = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
            End If

            Dim myPen5 As System.Drawing.Pen

            If Preview.CheckBox5.Checked = True Then
                myPen5 = New System.Drawing.Pen(System.Drawing.Color.LightBlue, 2)
            Else
                myPen5 = New System.Drawing.Pen(System.Drawing.Color.Green, 1)
            End If

            Dim myPen6 As System.Drawing.Pen

            myPen6 = New System.Drawing.Pen(System.Drawing.Color.LightGreen, 1)

            Dim myPen7 As System.Drawing.Pen
            myPen7 = New System.Drawing.Pen(System.Drawing.Color.Green, 1)

            ' With Congel_CkBox6 unchecked, PictureBox2 is refreshed before drawing; when checked
            ' the refresh is skipped, so this call does not clear what was drawn earlier.
            If Preview.Congel_CkBox6.Checked = True Then

            Else

                Preview.PictureBox2.Refresh()

            End If

            Dim ptsp As Integer

            ' The flank is sampled at 100 diameter steps; index 0 is the outer diameter, and slot
            ' 100 of the coordinate arrays is later overwritten with the point on the root circle.
            ptsp = 100

            ' Parametros de escala dos preview

            If IsNumeric(Preview.DXformc.Text) Then DXform = CSng(Preview.DXformc.Text)
            If IsNumeric(Preview.DYformc.Text) Then DYform = CSng(Preview.DYformc.Text)
            If IsNumeric(Preview.escformc.Text) Then escform = CSng(Preview.escformc.Text)
            If IsNumeric(Preview.FatorAjEscc.Text) Then FatorAjEsc = CSng(Preview.FatorAjEscc.Text)
            ' Pixels per drawing unit. Example: escform = 2 and FatorAjEsc = 1.5 draw 1 unit as 3
            ' px. A box that holds non-numeric text keeps its previous value.
            escformdes = escform * FatorAjEsc

            Dim DxF1escalaPRE(ptsp), DyF1escalaPRE(ptsp) As Single
            Dim RpreaF1escalaPRE(ptsp), QpreaF1escalaPRE(ptsp) As Single
            Dim RFesc(ptsp), QFesc(ptsp) As Single
            Dim NpontSuptF1 As Integer

            NpontSuptF1 = 0


            'calculo das coordenadas da evolvente a partir do diametro
            Dim AlfaF1Pre(ptsp) As Double
            Dim PrimSupParF1(ptsp) As Single
            Dim SinSupParF1(ptsp) As Single
            Dim CosSupParF1(ptsp) As Single


            ' Unlike the scale boxes above, these use CDbl without an IsNumeric check, so
            ' non-numeric text in Folha1 raises an exception here.
            DE1 = CDbl(Folha1.DE1c.Text)
            DI1 = CDbl(Folha1.DI1c.Text)

            PrimSupParF1(0) = CSng(DE1)

            Dim DAPpre As Double
            ' Diameter step per sample, e.g. DE1 = 50 and DI1 = 40 give 0.1, so sample i lies at
            ' diameter 50 − 0.1·i.
            DAPpre = (DE1 - DI1) / ptsp

            Dim CosAlfaPreF1 As Double
            Dim AlfaPreF1 As Double
            Dim EvAlfaPreF1 As Double
            Dim EvAlfaPreF1lin As Double
            Dim EvoAlfaPreF1lin As Double
            Dim TetaF1 As Double


            ' For diameter d the pressure angle comes from cos α = DB1/d, and its involute
            ' function is tan α − α; this needs d ≥ DB1, or Acos returns NaN.
            CosAlfaPreF1 = DB1 / PrimSupParF1(0)
            AlfaPreF1 = Math.Acos(CosAlfaPreF1)
            EvAlfaPreF1 = Math.Tan(AlfaPreF1) - AlfaPreF1
            ' Helix angle scaled to diameter d: atan(tan β · d / DP1).
            EvAlfaPreF1lin = Math.Atan(Math.Tan(Betarad) * (PrimSupParF1(0) / (DP1)))
            EvoAlfaPreF1lin = Math.Tan(EvAlfaPreF1lin) - EvAlfaPreF1lin
            ' Angle of the flank from the tooth centreline: a constant part built from Z1, X1 and
            ' the pressure angle, plus evoapf, minus the involute function at d, so the angle
            ' shrinks as d grows.
            TetaF1 = (Math.PI + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - EvAlfaPreF1
            ' The horizontal offset is d/2 · sin(θ·cos³β_d)/cos²β_d and the vertical offset is d/2
            ' · cos θ, so the tooth centreline lies on the vertical axis.
            SinSupParF1(0) = CSng((PrimSupParF1(0) * (Math.Sin(TetaF1 * Math.Pow(Math.Cos(EvAlfaPreF1lin), 3)) / Math.Pow(Math.Cos(EvAlfaPreF1lin), 2))) / 2)
            CosSupParF1(0) = CSng(PrimSupParF1(0) * (Math.Cos(TetaF1)) / 2)

            DxF1escalaPRE(0) = SinSupParF1(0) * escformdes
            DyF1escalaPRE(0) = CosSupParF1(0) * escformdes

            ' Walks inward from the outer diameter; each pass repeats the point-0 formulas at a
            ' diameter smaller by DAPpre.
            For i = 1 To ptsp

                PrimSupParF1(i) = PrimSupParF1(0) - (DAPpre * i)

                ' If the flank would pass inside the base circle, the diameter is clamped to DB1
                ' (α = 0). The flag stops the walk after this point and selects the root-line and
                ' fillet handling below.
                If PrimSupParF1(i) < DB1 Then

                    PrimSupParF1(i) = DB1
                    NpontSuptF1 = 1
                    transp8 = NpontSuptF1

                End If

                CosAlfaPreF1 = DB1 / PrimSupParF1(i)
                AlfaPreF1 = Math.Acos(CosAlfaPreF1)
                EvAlfaPreF1 = Math.Tan(AlfaPreF1) - AlfaPreF1
                EvAlfaPreF1lin = Math.Atan(Math.Tan(Betarad) * (PrimSupParF1(i) / (DP1)))
                EvoAlfaPreF1lin = Math.Tan(EvAlfaPreF1lin) - EvAlfaPreF1lin
                TetaF1 = (Math.PI + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - EvAlfaPreF1
                SinSupParF1(i) = CSng((PrimSupParF1(i) * (Math.Sin(TetaF1 * Math.Pow(Math.Cos(EvAlfaPreF1lin), 3)) / Math.Pow(Math.Cos(EvAlfaPreF1lin), 2))) / 2)
                CosSupParF1(i) = CSng(PrimSupParF1(i) * (Math.Cos(TetaF1)) / 2)

                DxF1escalaPRE(i) = CSng(SinSupParF1(i) * escformdes)
                DyF1escalaPRE(i) = CSng(CosSupParF1(i) * escformdes)

                ' XF1escalaPRE keeps the unrotated flank; the rotation pass reads from it, while
                ' the Dx/Dy and Sin/Cos arrays are overwritten as scratch.
                XF1escalaPRE(i) = DxF1escalaPRE(i)
                YF1escalaPRE(i) = DyF1escalaPRE(i)


                ' Segments join point i−1 to point i from i = 2 on. Each segment is drawn again
                ' with x negated for the mirrored flank, and y is negated because screen Y grows
                ' downward.
                If i >= 2 Then

                    myGraphicsr2.DrawLine(myPen3, (XF1escalaPRE(i - 1)) + centroformx + DXform, ((-1) * YF1escalaPRE(i - 1)) + centroformy + DYform, (XF1escalaPRE(i)) + centroformx + DXform, ((-1) * YF1escalaPRE(i)) + centroformy + DYform)

                    myGraphicsr2.DrawLine(myPen3, ((-1) * XF1escalaPRE(i - 1)) + centroformx + DXform, ((-1) * YF1escalaPRE(i - 1)) + centroformy + DYform, ((-1) * XF1escalaPRE(i)) + centroformx + DXform, ((-1) * YF1escalaPRE(i)) + centroformy + DYform)

                End If

                If NpontSuptF1 = 1 Then

                    Dim angpp, angp1p, AngdifpF1 As Single

                    ' Polar angle of the last sample above the base circle, measured from the
                    ' horizontal axis. Slot 100 is set to the point at that angle on the root
                    ' circle (radius DI1/2), giving a radial line down to the root.
                    angp1p = Math.Atan(CosSupParF1(i - 1) / SinSupParF1(i - 1))
                    DyF1escalaPRE(100) = CSng(((DI1 / 2) * escformdes * (Math.Sin(angp1p))))
                    DxF1escalaPRE(100) = CSng(((DI1 / 2) * escformdes * Math.Cos(angp1p)))
                    XF1escalaPRE(100) = DxF1escalaPRE(100)
                    YF1escalaPRE(100) = DyF1escalaPRE(100)

                    If Preview.CheckBox7.Checked = False Then

                        myGraphicsr2.DrawLine(myPen4, (XF1escalaPRE(i - 1)) + centroformx + DXform, ((-1) * YF1escalaPRE(i - 1)) + centroformy + DYform, (XF1escalaPRE(100)) + centroformx + DXform, ((-1) * YF1escalaPRE(100)) + centroformy + DYform)

                        myGraphicsr2.DrawLine(myPen4, ((-1) * XF1escalaPRE(i - 1)) + centroformx + DXform, ((-1) * YF1escalaPRE(i - 1)) + centroformy + DYform, ((-1) * XF1escalaPRE(100)) + centroformx + DXform, ((-1) * YF1escalaPRE(100)) + centroformy + DYform)
                    End If

                    ' transp7 becomes the number of flank points the rotated copies will use, and
                    ' transp11–transp14 hold the root line's ends for the rotation pass and the
                    ' fillet start.
                    transp7 = i
                    transp11 = XF1escalaPRE(i - 1)
                    transp12 = YF1escalaPRE(i - 1)
                    transp13 = XF1escalaPRE(100)
                    transp14 = YF1escalaPRE(100)


                    Exit For

                End If

            Next

            ' If the flank reached the root diameter without touching the base circle, all 100
            ' points are used. Both root-line ends are set to the last point, so the rotated root
            ' line shrinks to a point.
            If NpontSuptF1 = 0 Then
                transp7 = ptsp
                transp11 = XF1escalaPRE(ptsp)
                transp12 = YF1escalaPRE(ptsp)
                transp13 = XF1escalaPRE(ptsp)
                transp14 = YF1escalaPRE(ptsp)
            End If


            'desenha o diamaetro exterior
            Dim Destino3 As Rectangle
            Destino3 = New Rectangle
            ' Bounding square centred on the gear centre, e.g. DE1 = 50 and escformdes = 3 give a
            ' 150 px square whose left edge is 75 px left of centroformx + DXform. Rectangle
            ' fields are integers, so the values are rounded to whole pixels.
            Destino3.X = (-(DE1 / 2) * escformdes) + centroformx + DXform
            Destino3.Y = (-(DE1 / 2) * escformdes) + centroformy + DYform
            Destino3.Width = DE1 * escformdes
            Destino3.Height = DE1 * escformdes
            myGraphicsr2.DrawArc(myPen5, Destino3, 0, 360)

            'desenha o diamaetro interior
            Dim Destino4 As Rectangle
            Destino4 = New Rectangle
            Destino4.X = (-(DI1 / 2) * escformdes) + centroformx + DXform
            Destino4.Y = (-(DI1 / 2) * escformdes) + centroformy + DYform
            Destino4.Width = DI1 * escformdes
            Destino4.Height = DI1 * escformdes

            myGraphicsr2.DrawArc(myPen5, Destino4, 0, 360)

            'desenha o diamaetro de base
            If Preview.CheckBox9.Checked = True Then
                Dim Destino5 As Rectangle
                Destino5 = New Rectangle
                ' Destino4's fields are overwritten for the base circle, so the root-circle
                ' DrawArc above must come before these assignments.
                Destino4.X = (-(DB1 / 2) * escformdes) + centroformx + DXform
                Destino4.Y = (-(DB1 / 2) * escformdes) + centroformy + DYform
                Destino4.Width = DB1 * escformdes
                Destino4.Height = DB1 * escformdes

                myGraphicsr2.DrawArc(myPen6, Destino4, 0, 360)

            End If

            ' Draws the other teeth: k runs from 1 because the tooth at k = 0 was drawn above.
            For k = 1 To Z1 - 1

                transp6 = k

                For j = 1 To transp7

                    transp9 = j

                    ' Each copy rotates the untouched originals in XF1escalaPRE, so rotations do
                    ' not accumulate from one k to the next.
                    x1a0 = XF1escalaPRE(CInt(j))
                    y1a0 = YF1escalaPRE(CInt(j))

                    ' Rotation step in degrees, e.g. Z1 = 20 gives −18° for k = 1 and −36° for k =
                    ' 2.
                    angrot = ((-360) / (Z1)) * k

                    ' Input goes in through the shared x1a0, y1a0 and angrot, and the rotated
                    ' point is read back from x1af and y1af.
                    Gira_pontos_1()

                    SinSupParF1(CInt(j)) = x1af
                    CosSupParF1(CInt(j)) = y1af

                    DxF1escalaPRE(CInt(j)) = SinSupParF1(CInt(j))
                    DyF1escalaPRE(CInt(j)) = CosSupParF1(CInt(j))

                    If j >= 2 Then

                        ' The second line negates x of the rotated point, which mirrors the copy
                        ' for +k steps. Over k = 1..Z1−1 this gives both flanks of every tooth
                        ' except the base one.
                        myGraphicsr2.DrawLine(myPen3b, (DxF1escalaPRE(CInt(j - 1))) + centroformx + DXform, ((-1) * DyF1escalaPRE(CInt(j - 1))) + centroformy + DYform, (DxF1escalaPRE(CInt(j))) + centroformx + DXform, ((-1) * DyF1escalaPRE(CInt(j))) + centroformy + DYform)

                        myGraphicsr2.DrawLine(myPen3b, ((-1) * DxF1escalaPRE(CInt(j - 1))) + centroformx + DXform, ((-1) * DyF1escalaPRE(CInt(j - 1))) + centroformy + DYform, ((-1) * DxF1escalaPRE(CInt(j))) + centroformx + DXform, ((-1) * DyF1escalaPRE(CInt(j))) + centroformy + DYform)

                    End If

                Next

                ' The root line's two ends are rotated by the same step (transp6 still holds k)
                ' and drawn with the same x-negated mirror.
                If Preview.CheckBox7.Checked = False Then

                    x1a0 = transp11
                    y1a0 = transp12
                    angrot = ((-360) / (Z1)) * transp6

                    Gira_pontos_1()

                    transp15 = CSng(x1af)
                    transp16 = CSng(y1af)

                    x1a0 = transp13
                    y1a0 = transp14
                    angrot = ((-360) / (Z1)) * transp6

                    Gira_pontos_1()

                    transp17 = CSng(x1af)
                    transp18 = CSng(y1af)

                    myGraphicsr2.DrawLine(myPen4b, (transp15) + centroformx + DXform, ((-1) * transp16) + centroformy + DYform, (transp17) + centroformx + DXform, ((-1) * transp18) + centroformy + DYform)
                    myGraphicsr2.DrawLine(myPen4b, ((-1) * transp15) + centroformx + DXform, ((-1) * transp16) + centroformy + DYform, ((-1) * transp17) + centroformx + DXform, ((-1) * transp18) + centroformy + DYform)

                End If
            Next


            'Faz o trocoide-------------------------------------------------------------
            ' Ver definição de trocoide no Wikipedia
            ' ckecha se existe evolvente e se ela se aproxima da base

            If Preview.CheckBox7.Checked = True Then

                ' Fillet handling only applies when the flank stopped at the base circle;
                ' otherwise the arc construction in the outer Else branch is used.
                If NpontSuptF1 = 1 Then

                    ' Compares the gap between the base and root circles with RP1, e.g. DB1 = 46,
                    ' DI1 = 40 and RP1 = 1 give a gap of 3 > 1, so the 30-point curve is drawn.
                    If (DB1 - DI1) / 2 > RP1 Then ' Se Rp está fora da evolvente

                        Dim Mnpr As Double
                        Dim Z1pr As Double
                        Dim DP1pr As Double
                        Dim DI1pr As Double
                        Dim DB1pr As Double
                        Dim Alfapr As Double
                        Dim Betapr As Double
                        Dim SSo1pr As Double
                        Dim RP1pr As Double

                        ' Working copies of the shared gear parameters for the curve formulas
                        ' below.
                        Mnpr = Mn
                        Z1pr = Z1
                        DP1pr = DP1
                        DI1pr = DI1
                        DB1pr = DB1
                        Alfapr = Alfa
                        Betapr = Beta
                        SSo1pr = SSo1
                        RP1pr = RP1


                        Dim XL(30) As Double
                        Dim YL(30) As Double
                        Dim RL(30) As Double
                        Dim DIaux As Double
                        Dim SWa As Double
                        Dim PsiR As Double
                        Dim DIaux1 As Double
                        Dim Ro As Double
                        Dim BetaN As Double
                        Dim DxP1 As Double
                        Dim DyP1 As Double
                        Dim VaoPr As Double
                        Dim EspPr As Double
                        Dim AngPr As Double
                        Dim Tx As String

                        Tx = ""


                        Dim Dip(30) As Double
                        Dim Aux3(30) As Double


                        ' The curve runs from the base radius down to the root radius plus RP1,
                        ' the radius where the formulas below reach their limit.
                        RL(1) = DB1pr / 2
                        RL(30) = (DI1pr / 2) + RP1pr

                        Dim DifR As Double

                        ' Radius step per point, e.g. RL(1) = 23 and RL(30) = 21 give 2/30 ≈
                        ' 0.067. The first point sits one step below RL(1), and point 30 lands on
                        ' RL(30).
                        DifR = (RL(1) - RL(30)) / 30 'variação do raio instantãneo do trocóide

                        DIaux = RL(1) - DifR

                        Dim expP As Double
                        Dim i As Integer

                        i = 1

                        expP = Math.Log(RL(1) - RL(30) + 1) / 29

                        Do

                            ' (DP1/2 − SWa) equals RL(30), so the Acos argument below is
                            ' RL(30)/DIaux. Clamping keeps it at most 1 despite rounding and makes
                            ' PsiR zero at the last point.
                            If DIaux < RL(30) Then
                                DIaux = RL(30)
                            End If

                            SWa = (DP1pr / 2) - (DI1pr / 2) - RP1pr
                            PsiR = Math.Acos(((DP1pr / 2) - SWa) / DIaux)
                            DIaux1 = (SWa * Math.Tan(PsiR) / (DP1pr / 2)) - Math.Tan(PsiR) + PsiR
                            Ro = Math.Sqrt((DIaux ^ 2) - (((DP1pr / 2) - SWa) ^ 2))
                            BetaN = Math.Atan((((DP1pr / 2) - SWa) - DIaux ^ 2 / (DP1pr / 2)) / Ro)
                            DxP1 = Math.Sqrt(DIaux ^ 2 + RP1pr * (RP1pr - 2 * DIaux * Math.Sin(BetaN)))
                            DyP1 = Math.Atan(Math.Cos(BetaN) / ((DIaux / RP1pr) - Math.Sin(BetaN))) + DIaux1
                            VaoPr = (DP1pr * Math.PI / Z1pr) - SSo1pr
                            ' Alfapr is treated as degrees here and converted with π/180, unlike
                            ' the Alfarad used for the flank.
                            EspPr = (VaoPr / 2) - ((DP1pr / 2) - (DI1pr / 2)) * Math.Tan(Alfapr * Math.PI / 180) - Math.Tan((Math.PI / 4) - (Math.PI / 2) * Math.Tan(Alfapr * Math.PI / 180) / Math.PI) * RP1pr
                            ' The 180/π and π/180 factors cancel, so AngPr is in radians, measured
                            ' from the vertical axis like the flank angle.
                            AngPr = (180 / Math.PI) * ((Math.PI / Z1pr) - (EspPr / (DP1pr / 2)) - DyP1) * Math.PI / 180
                            ' The horizontal offset uses sin and the vertical uses cos, matching
                            ' the flank's orientation; both are already scaled to pixels.
                            Dip(i) = DxP1 * Math.Sin(AngPr) * escformdes
                            Aux3(i) = DxP1 * Math.Cos(AngPr) * escformdes

                            Tx = Tx & Dip(i) & "," & Aux3(i) & Environment.NewLine

                            ' The first segment starts at the last flank point (transp11,
                            ' transp12), so the curve joins the flank.
                            If i = 1 Then
                                transp15 = transp11
                                transp16 = (-1) * transp12
                            Else
                                transp15 = CSng(Dip(i - 1))
                                transp16 = CSng((-1) * Aux3(i - 1))
                            End If

                            transp17 = CSng(Dip(i))
                            transp18 = CSng((-1) * Aux3(i))

                            ' transp16 and transp18 were negated when stored, so the Y terms are
                            ' added without the −1 used elsewhere.
                            myGraphicsr2.DrawLine(myPen4, (transp15) + centroformx + DXform, (transp16) + centroformy + DYform, (transp17) + centroformx + DXform, (transp18) + centroformy + DYform)
                            myGraphicsr2.DrawLine(myPen4, ((-1) * transp15) + centroformx + DXform, (transp16) + centroformy + DYform, ((-1) * transp17) + centroformx + DXform, (transp18) + centroformy + DYform)

                            ' Points 2–31 are stored unnegated in X1troc/Y1troc, and point 1 is
                            ' set to the flank end after the loop, giving a 31-point polyline for
                            ' the rotation pass.
                            X1troc(i + 1) = transp17
                            Y1troc(i + 1) = (-1) * transp18

                            DIaux = DIaux - DifR
                            i = i + 1

                        Loop Until i > 30

                        X1troc(1) = transp11
                        Y1troc(1) = transp12

                        Dim Paux, Qaux As String

                        Paux = " "
                        Qaux = " "

                        ' rotaciona o trocoide

                        For q = 0 To Z1 - 1
                            ' For every q, including q = 0 for the base tooth, the 31 points and
                            ' their x-negated mirror are rotated into slots 51–81 and 101–131.
                            ' Points 1–31 stay untouched for the next q.
                            For u = 1 To 31

                                x1a0 = X1troc(u)
                                y1a0 = 1 * Y1troc(u)
                                angrot = ((-360) / (Z1)) * q
                                Gira_pontos_1()
                                X1troc(50 + u) = CSng(x1af)
                                Y1troc(50 + u) = CSng(y1af)

                                x1a0 = (-1) * X1troc(u)
                                y1a0 = 1 * Y1troc(u)
                                angrot = ((-360) / (Z1)) * q
                                Gira_pontos_1()
                                X1troc(100 + u) = CSng(x1af)
                                Y1troc(100 + u) = CSng(y1af)

                            Next


                            ' 30 segments join each rotated point to the next, once for the curve
                            ' and once for its mirror.
                            For u = 1 To 30

                                myGraphicsr2.DrawLine(myPen4, (X1troc(50 + u)) + centroformx + DXform, ((-1) * Y1troc(50 + u)) + centroformy + DYform, (X1troc(50 + u + 1)) + centroformx + DXform, ((-1) * Y1troc(50 + u + 1)) + centroformy + DYform)
                                myGraphicsr2.DrawLine(myPen4, (X1troc(100 + u)) + centroformx + DXform, ((-1) * Y1troc(100 + u)) + centroformy + DYform, (X1troc(100 + u + 1)) + centroformx + DXform, ((-1) * Y1troc(100 + u + 1)) + centroformy + DYform)

                            Next

                        Next

                    Else ' Se Rp  esta dentro da evolvente

                        Dim ARp, Aphi, Aw, Au, Av, JTa As Double
                        Dim XTa As Double
                        Dim YTa As Double

                        ' Av is the distance from the gear centre to a circle of radius RP1
                        ' resting on the root circle. In this branch (DB1 − DI1)/2 ≤ RP1, so Av ≥
                        ' DB1/2 and the Sqrt argument is not negative.
                        Av = (DI1 / 2) + RP1
                        Au = Math.Sqrt(Av ^ 2 - (DB1 / 2) ^ 2)
                        Aw = Au - RP1
                        Aphi = Math.Atan(Aw / (DB1 / 2))
                        ARp = Math.Sqrt(Aw ^ 2 + (DB1 / 2) ^ 2)
                        ' JTa is a diameter built from the base radius and Aw; the flank point at
                        ' that diameter is found with the same formulas as the sampling loop.
                        JTa = ARp * 2

                        ' passo 3 - TrocoideAng1tx

                        Dim CosAlphaTa As Double
                        Dim AlphaTa As Double
                        Dim EvoAlphaTa As Double
                        Dim EvoAlphaTalinha As Double
                        Dim EvoEvoAlphaTalinha As Double
                        Dim TetaTa As Double


                        CosAlphaTa = DB1 / JTa
                        AlphaTa = Math.Acos(CosAlphaTa)
                        EvoAlphaTa = Math.Tan(AlphaTa) - AlphaTa
                        EvoAlphaTalinha = Math.Atan(Math.Tan(Betarad) * (JTa / (DP1)))
                        EvoEvoAlphaTalinha = Math.Tan(EvoAlphaTalinha) - EvoAlphaTalinha
                        TetaTa = (Math.PI + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - EvoAlphaTa
                        YTa = JTa * (Math.Sin(TetaTa * Math.Pow(Math.Cos(EvoAlphaTalinha), 3)) / Math.Pow(Math.Cos(EvoAlphaTalinha), 2)) / 2
                        XTa = JTa * (Math.Cos(TetaTa)) / 2

                        ' passo 4 - TrocoideAng2, girar o ponto no sentido anti-horario de fi dentro da coroa de ang2

                        Dim ArcTaNx, ArcTaNy As Double
                        Dim xta1, yta1, xta2, yta2, xta3, yta3 As Single

                        ' Angle of that flank point from the vertical axis. YTa holds its
                        ' horizontal offset and XTa its vertical offset.
                        ArcTaNy = Math.Atan(YTa / XTa)
                        ' Centre of the fillet circle: a point RP1 away from the flank point at
                        ' angle Aphi − ArcTaNy.
                        xta1 = RP1 * Math.Cos(Aphi - ArcTaNy) + YTa
                        yta1 = RP1 * Math.Sin(Aphi - ArcTaNy) + XTa

                        ' Start angle in degrees for DrawArc; the sweep xta2 − xta3 runs to the
                        ' direction of the circle's centre as seen from the gear centre.
                        xta2 = 180 + (Aphi - ArcTaNy) * 180 / Math.PI
                        xta3 = 180 + (Math.Atan(yta1 / xta1)) * 180 / Math.PI

                        Dim xta4, yta4, xta5, yta5 As Single

                        ' For the mirrored arc centred at −xta1, both angles are taken as 360
                        ' minus the same values, so its sweep xta4 − xta5 equals −(xta2 − xta3)
                        ' and runs the opposite way.
                        xta4 = 360 - (Aphi - ArcTaNy) * 180 / Math.PI
                        xta5 = 360 - (Math.Atan(yta1 / xta1)) * 180 / Math.PI

                        ' Apenas a primeira parte ****************************************
                        Dim Destino1, Destino2 As Rectangle
                        Destino1 = New Rectangle
                        ' Square of side 2·RP1 around (xta1, yta1), scaled, with Y negated for the
                        ' screen.
                        Destino1.X = ((xta1 - RP1) * escformdes) + centroformx + DXform
                        Destino1.Y = ((-(yta1 + RP1)) * escformdes) + centroformy + DYform
                        Destino1.Width = (2 * RP1) * escformdes
                        Destino1.Height = (2 * RP1) * escformdes

                        ' Apenas a segunda parte ****************************************

                        Dim Destino11, Destino22 As Rectangle
                        Destino11 = New Rectangle
                        Destino11.X = ((-(xta1 + RP1)) * escformdes) + centroformx + DXform
                        Destino11.Y = ((-(yta1 + RP1)) * escformdes) + centroformy + DYform
                        Destino11.Width = (2 * RP1) * escformdes
                        Destino11.Height = (2 * RP1) * escformdes

                        ' Only the base tooth gets fillet arcs in this branch; no rotated copies
                        ' are drawn.
                        myGraphicsr2.DrawArc(myPen4, Destino1, (xta2), (xta2 - xta3))
                        myGraphicsr2.DrawArc(myPen4, Destino11, (xta4), (xta4 - xta5))

                    End If

                Else

                    ' Same arc construction as above, used when the flank reached the root
                    ' diameter without touching the base circle.
                    Dim ARp, Aphi, Aw, Au, Av, JTa As Double
                    Dim XTa As Double
                    Dim YTa As Double

                    Av = (DI1 / 2) + RP1
                    Au = Math.Sqrt(Av ^ 2 - (DB1 / 2) ^ 2)
                    Aw = Au - RP1
                    Aphi = Math.Atan(Aw / (DB1 / 2))
                    ARp = Math.Sqrt(Aw ^ 2 + (DB1 / 2) ^ 2)
                    JTa = ARp * 2

                    ' passo 3 - TrocoideAng1tx

                    Dim CosAlphaTa As Double
                    Dim AlphaTa As Double
                    Dim EvoAlphaTa As Double
                    Dim EvoAlphaTalinha As Double
                    Dim EvoEvoAlphaTalinha As Double
                    Dim TetaTa As Double


                    CosAlphaTa = DB1 / JTa
                    AlphaTa = Math.Acos(CosAlphaTa)
                    EvoAlphaTa = Math.Tan(AlphaTa) - AlphaTa
                    EvoAlphaTalinha = Math.Atan(Math.Tan(Betarad) * (JTa / (DP1)))
                    EvoEvoAlphaTalinha = Math.Tan(EvoAlphaTalinha) - EvoAlphaTalinha
                    TetaTa = (Math.PI + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - EvoAlphaTa
                    YTa = JTa * (Math.Sin(TetaTa * Math.Pow(Math.Cos(EvoAlphaTalinha), 3)) / Math.Pow(Math.Cos(EvoAlphaTalinha), 2)) / 2
                    XTa = JTa * (Math.Cos(TetaTa)) / 2

                    ' passo 4 - TrocoideAng2, girar o ponto no sentido anti-horario de fi dentro da coroa de ang2

                    Dim ArcTaNx, ArcTaNy As Double
                    Dim xta1, yta1, xta2, yta2, xta3, yta3 As Single

                    ArcTaNy = Math.Atan(YTa / XTa)
                    xta1 = RP1 * Math.Cos(Aphi - ArcTaNy) + YTa
                    yta1 = RP1 * Math.Sin(Aphi - ArcTaNy) + XTa

                    xta2 = 180 + (Aphi - ArcTaNy) * 180 / Math.PI
                    xta3 = 180 + (Math.Atan(yta1 / xta1)) * 180 / Math.PI

                    Dim xta4, yta4, xta5, yta5 As Single

                    xta4 = 360 - (Aphi - ArcTaNy) * 180 / Math.PI
                    xta5 = 360 - (Math.Atan(yta1 / xta1)) * 180 / Math.PI

                    ' Apenas a primeira parte ****************************************
                    Dim Destino1, Destino2 As Rectangle
                    Destino1 = New Rectangle
                    Destino1.X = ((xta1 - RP1) * escformdes) + centroformx + DXform
                    Destino1.Y = ((-(yta1 + RP1)) * escformdes) + centroformy + DYform
                    Destino1.Width = (2 * RP1) * escformdes
                    Destino1.Height = (2 * RP1) * escformdes

                    ' Apenas a segunda parte ****************************************

                    Dim Destino11, Destino22 As Rectangle
                    Destino11 = New Rectangle
                    Destino11.X = ((-(xta1 + RP1)) * escformdes) + centroformx + DXform
                    Destino11.Y = ((-(yta1 + RP1)) * escformdes) + centroformy + DYform
                    Destino11.Width = (2 * RP1) * escformdes
                    Destino11.Height = (2 * RP1) * escformdes

                    myGraphicsr2.DrawArc(myPen4, Destino1, (xta2), (xta2 - xta3))
                    myGraphicsr2.DrawArc(myPen4, Destino11, (xta4), (xta4 - xta5))

                End If

            End If

            ' Each pen created at the top is disposed once drawing is finished, so any new drawing
            ' call must go above these lines.
            myPen.Dispose()
            myPen4.Dispose()
            myPen4b.Dispose()
            myPen3.Dispose()
            myPen3b.Dispose()
            myPen5.Dispose()
            myPen6.Dispose()
            myPen7.Dispose()

        End If

    End Sub

End Module
