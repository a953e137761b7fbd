''' <summary>
''' Redraws a shape sized from Invo.LferrDc and Invo.DferrDc, plus a mirrored tooth curve, on
''' Desbaste_Elipse.PictureBox1. The box is cleared with Refresh and then drawn on directly through
''' CreateGraphics, so the drawing is lost at the control's next repaint. When the angle in TextBox2
''' is zero the shape is a rectangle; otherwise it is two ellipses joined by a line. The curve is
''' sampled at up to 101 diameters from DE1 down towards DI1, and each point is rotated through
''' Gira_pontos_1 and drawn together with its mirror image. The DE1 and DI1 circles are added last.
''' Every position is scaled by escformdes and offset by CentroFormX/Y plus DXform/DYform.
''' </summary>
Module Redesenha_elipse_r1
    Public Sub redesenha_elipse_1()


        Dim ELIPSE1 As New Pen(Color.Green, 1)
        Dim Elipse_Agua_1 As New Pen(Color.Gold, 1)
        Desbaste_Elipse.PictureBox1.Refresh()
        Dim teste As Graphics = Desbaste_Elipse.PictureBox1.CreateGraphics
        ' CSng throws if either box does not hold a number; B is an angle in degrees, converted to
        ' radians below.
        Dim A As Single = CSng(Desbaste_Elipse.TextBox1.Text)
        Dim B As Single = CSng(Desbaste_Elipse.TextBox2.Text)
        Dim Brad As Double = B * Math.PI / 180

        'calcula valores
        Dim cory As Integer


        Dim RAIB As Single
        Dim RAIBd As Single
        RAIB = CSng(Invo.LferrDc.Text)
        RAIBd = CSng(Invo.DferrDc.Text)
        ' Z2 is shared state, so zeroing it here means a later RESOBREPINOS2 call skips its MM2
        ' block.
        Z2 = 0
        ' VB array bounds are upper indices, so 100 divisions give 101 slots, 0 to 100, in each
        ' array.
        Dim divisoes As Integer = 100
        DXform = Desbaste_Elipse.DXformc.Text
        DYform = Desbaste_Elipse.DYformc.Text
        escform = Desbaste_Elipse.escformc.Text
        FatorAjEsc = Desbaste_Elipse.FatorAjEscc.Text
        ' Pixels per unit, e.g. escform 2 with FatorAjEsc 1.5 gives 3.
        escformdes = escform * FatorAjEsc

        Dim XS(divisoes) As Single
        Dim YS(divisoes) As Single
        Dim XSC(divisoes) As Single
        Dim YSC(divisoes) As Single
        Dim XSP(divisoes) As Single
        Dim YSP(divisoes) As Single

        Dim num1, num2 As Integer
        num1 = 0 ' identifica limite de rotacao 1
        num2 = 0 'identifca limite de rotacao 2
        '*****************************
        Dim DIP(divisoes) As Double  'ARRAY DE DI
        '**********************************
        DUI = Invo.DUIc.Text 'diametro até onde pode ser utilizado a ferramenta
        Difint = DUI - DI1  'tecnologia deve ser interior
        '****************************************
        Dim corXtemp(divisoes) As Single
        Dim corYtemp(divisoes) As Single
        Dim ang_Lf_t, ang_ALf_t, DI_lt, zZ2, incremento, angEVO, evoAlfaT As Double


        ' With B = 0 the shape is a RAIBd-wide, RAIB-tall rectangle starting A/2 right of the
        ' centre and centred vertically; Rectangle fields are integers, so scaled positions are
        ' rounded.
        If B = 0 Then
            Dim BAIX_r As Rectangle
            BAIX_r.X = CentroFormX + DXform + (A / 2) * escformdes
            BAIX_r.Y = CentroFormY + DYform - (RAIB / 2) * escformdes
            BAIX_r.Width = RAIBd * escformdes
            BAIX_r.Height = RAIB * escformdes
            teste.DrawRectangle(Pens.Black, BAIX_r)
            Dim BAIX_r2 As Rectangle
            BAIX_r2.X = CentroFormX + DXform + (A / 2) * escformdes + (2)
            BAIX_r2.Y = CentroFormY + DYform - (RAIB / 2) * escformdes + (2)
            BAIX_r2.Width = RAIBd * escformdes - (4)
            BAIX_r2.Height = RAIB * escformdes - (2)
        Else
            Dim RAIBt2 As Single
            ' Each ellipse is RAIBd wide and RAIBd·sin(B) tall, e.g. half of RAIBd at B = 30.
            ' Their centres sit RAIB/2 above and below the centre line, and the vertical line
            ' joins their left ends.
            RAIBt2 = RAIBd * (Math.Sin(Brad))

            Dim BAIX_r2 As Rectangle
            BAIX_r2.X = CentroFormX + DXform + (A / 2) * escformdes
            BAIX_r2.Y = CentroFormY + DYform - (((RAIBt2 + RAIB) / 2) * escformdes)
            BAIX_r2.Width = RAIBd * escformdes
            BAIX_r2.Height = RAIBt2 * escformdes
            teste.DrawEllipse(Pens.Black, BAIX_r2)

            Dim BAIX_r3 As Rectangle
            BAIX_r3.X = CentroFormX + DXform + (A / 2) * escformdes
            BAIX_r3.Y = CentroFormY + DYform - (((RAIB + RAIBt2) / 2 - RAIB)) * escformdes
            BAIX_r3.Width = RAIBd * escformdes
            BAIX_r3.Height = RAIBt2 * escformdes
            teste.DrawEllipse(Pens.Black, BAIX_r3)
            teste.DrawLine(Pens.Black, CentroFormX + DXform + (A / 2) * escformdes, CentroFormY + DYform - ((RAIB / 2)) * escformdes, CentroFormX + DXform + (A / 2) * escformdes, CentroFormY + DYform - (((RAIB / 2)) - RAIB) * escformdes)

        End If




        ' These set the outer and inner circles drawn at the end, as well as the range of the
        ' curve.
        DE1 = Folha1.DE1c.Text
        DI1 = Folha1.DI1c.Text
        XS(0) = DE1
        ' Equal diameter steps, e.g. DE1 100 and DI1 80 give 0.2 per step.
        incremento = (DE1 - DI1) / divisoes    '****no caso da coroa <incrimença sempacto
        ' Acos needs XS ≥ DB1; the loop clamps for this, but this first point needs DE1 to be at
        ' least DB1.
        evoAlfaT = DB1 / XS(0)
        angEVO = Math.Acos(evoAlfaT)
        ' ang_Lf_t is the involute function tan(a) − a of the angle at this diameter.
        ang_Lf_t = Math.Tan(angEVO) - angEVO
        ang_ALf_t = Math.Atan(((Math.Tan(Betarad)) * (XS(0) / DP1)))
        DI_lt = (Math.Tan(ang_ALf_t)) - ang_ALf_t
        ' zZ2 starts from π/(2·Z1) plus the X1·tan(Alfarad) term and shrinks as ang_Lf_t grows.
        zZ2 = ((Math.PI + ((4 * X1) * Math.Tan(Alfarad))) / (Z1 * 2)) + evoapf - ang_Lf_t
        ' Converts radius XS/2 and angle zZ2 into x and y; y also carries the cos³ and 1/cos²
        ' factors of ang_ALf_t.
        YSC(0) = (XS(0) * ((Math.Sin(zZ2 * (Math.Pow(Math.Cos(ang_ALf_t), 3)))) / (Math.Pow(Math.Cos(ang_ALf_t), 2)))) / 2
        XSC(0) = (XS(0) * Math.Cos(zZ2)) / 2
        '************************************
        x1a0 = XSC(0)
        y1a0 = YSC(0)

        '*************
        angrot = (-360) / (Z1 * 2)
        Gira_pontos_1()
        '**************
        XSC(0) = x1af
        YSC(0) = y1af
        '****************
        corXtemp(0) = x1af * (escformdes)
        corYtemp(0) = y1af * (escformdes)


        For cory = 1 To divisoes
            XS(cory) = XS(0) - incremento * cory
            ' Below DB1 the Acos argument would exceed 1, so XS is clamped to DB1, giving an
            ' involute value of 0, and num1 marks this as the last point.
            If XS(cory) < DB1 Then
                XS(cory) = DB1
                num1 = 1
            End If
            evoAlfaT = DB1 / XS(cory)
            angEVO = Math.Acos(evoAlfaT)
            ang_Lf_t = Math.Tan(angEVO) - angEVO
            ang_ALf_t = Math.Atan(((Math.Tan(Betarad)) * (XS(cory) / DP1)))
            DI_lt = (Math.Tan(ang_ALf_t)) - ang_ALf_t
            zZ2 = ((Math.PI + ((4 * X1) * Math.Tan(Alfarad))) / (Z1 * 2)) + evoapf - ang_Lf_t
            YSC(cory) = (XS(cory) * ((Math.Sin(zZ2 * (Math.Pow(Math.Cos(ang_ALf_t), 3)))) / (Math.Pow(Math.Cos(ang_ALf_t), 2)))) / 2
            XSC(cory) = (XS(cory) * Math.Cos(zZ2)) / 2

            '************************************
            x1a0 = XSC(cory)
            y1a0 = YSC(cory)

            '*************
            angrot = (-360) / (Z1 * 2)
            Gira_pontos_1()
            '**************
            XSC(cory) = x1af
            YSC(cory) = y1af
            '****************
            corXtemp(cory) = XSC(cory) * (escformdes)
            corYtemp(cory) = YSC(cory) * (escformdes)

            If Not cory < 1 Then    'na posição 0 joga fora????

                '************************
                teste.DrawLine(ELIPSE1, corXtemp(cory - 1) + CentroFormX + DXform, corYtemp(cory - 1) + CentroFormY + DYform, corXtemp(cory) + CentroFormX + DXform, corYtemp(cory) + CentroFormY + DYform)
                '''''''''''''''''''''''''''''''
                teste.DrawLine(ELIPSE1, corXtemp(cory - 1) + CentroFormX + DXform, (-1 * corYtemp(cory - 1)) + CentroFormY + DYform, corXtemp(cory) + CentroFormX + DXform, (-1 * corYtemp(cory)) + CentroFormY + DYform)
            End If

            ' After the clamped point, one final segment runs from the previous point to the DI1
            ' circle at that point's angle. That end point is stored in the last array slot, and
            ' the loop ends.
            If num1 = 1 Then
                Dim angulo As Single
                angulo = Math.Atan(YSC(cory - 1) / XSC(cory - 1))
                corYtemp(100) = (DI1 / 2 * (escformdes)) * Math.Sin(angulo)
                corXtemp(100) = (DI1 / 2 * (escformdes)) * Math.Cos(angulo)
                teste.DrawLine(ELIPSE1, corXtemp(cory - 1) + CentroFormX + DXform, corYtemp(cory - 1) + CentroFormY + DYform, corXtemp(100) + CentroFormX + DXform, corYtemp(100) + CentroFormY + DYform)
                '********************
                teste.DrawLine(ELIPSE1, corXtemp(cory - 1) + CentroFormX + DXform, (-1 * corYtemp(cory - 1)) + CentroFormY + DYform, corXtemp(100) + CentroFormX + DXform, (-1 * corYtemp(100)) + CentroFormY + DYform)
                '*******************
                Exit For
            End If

        Next
        '******************************
        Dim ELIPSEI As Rectangle
        ' A full circle of diameter DE1 around the same offset centre; the next block draws DI1
        ' the same way.
        ELIPSEI.X = (-(DE1 / 2)) * escformdes + CentroFormX + DXform
        ELIPSEI.Y = (-((DE1 / 2))) * escformdes + CentroFormY + DYform
        ELIPSEI.Width = DE1 * escformdes
        ELIPSEI.Height = DE1 * escformdes
        teste.DrawArc(ELIPSE1, ELIPSEI, 0, 360)
        '******************
        Dim ELIPSEI2 As Rectangle
        ELIPSEI2.X = (-(DI1 / 2)) * escformdes + CentroFormX + DXform
        ELIPSEI2.Y = (-((DI1 / 2))) * escformdes + CentroFormY + DYform
        ELIPSEI2.Width = DI1 * escformdes
        ELIPSEI2.Height = DI1 * escformdes
        teste.DrawArc(ELIPSE1, ELIPSEI2, 0, 360)
        ' The Graphics object and both pens are disposed explicitly because they hold GDI handles.
        teste.Dispose()
        ELIPSE1.Dispose()
        Elipse_Agua_1.Dispose()

    End Sub

End Module
