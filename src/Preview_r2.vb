Module Preview_r2

    '*************************************************************************************************************************************
    Public Sub Redesenha_preview_2()
        Dim estilo_lin_prev_2 As Pen = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_cab As Pen
        If Preview.CheckBox4.Checked Then estilo_lin_prev_2_cab = New Pen(Drawing.Color.Red, 2) Else estilo_lin_prev_2_cab = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_cab_tr As Pen
        If Preview.CheckBox4.Checked Then estilo_lin_prev_2_cab_tr = New Pen(Drawing.Color.Red, 2) Else estilo_lin_prev_2_cab_tr = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_rp As Pen
        If Preview.CheckBox3.Checked Then estilo_lin_prev_2_rp = New Pen(Drawing.Color.Orange, 2) Else estilo_lin_prev_2_rp = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_rp_tr As Pen
        If Preview.CheckBox3.Checked Then estilo_lin_prev_2_rp_tr = New Pen(Drawing.Color.Orange, 2) Else estilo_lin_prev_2_rp_tr = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_cir_pri As Pen
        If Preview.CheckBox5.Checked Then estilo_lin_prev_2_cir_pri = New Pen(Drawing.Color.LightBlue, 2) Else estilo_lin_prev_2_cir_pri = New Pen(Drawing.Color.Blue, 1)
        Dim estilo_lin_prev_2_cir_bas As Pen = New Pen(Drawing.Color.LightGreen, 1)
        Dim estilo_lin_prev_2_int As Pen = New Pen(Drawing.Color.Blue, 1)


        '    'APAGAR A TELA-------------------------------------------------------------------------------------------------
        If Preview.CheckBox1.Checked = False Then
            If Preview.Congel_CkBox6.Checked = True Then
            Else
                ' Refresh repaints the picture box and wipes earlier lines. It is skipped when
                ' CheckBox1 or Congel_CkBox6 is checked, so this wheel is drawn over what is
                ' already there.
                Preview.PictureBox2.Refresh()
            End If
        End If

        ' The arrays hold indices 0 to ntpr, and index 100 is hard-coded below as the root point
        ' slot. ntpr must stay 100 unless those indices change with it.
        Dim ntpr As Integer = 100
        DXform = Preview.DXformc.Text
        DYform = Preview.DYformc.Text
        escform = Preview.escformc.Text
        FatorAjEsc = Preview.FatorAjEscc.Text
        ' This gives screen units per drawing unit. For example, escform 2 and FatorAjEsc 1.5 give
        ' 3.
        escformdes = escform * FatorAjEsc 'descontinuar o factor de afastamento, não deverá ser usado (já foi implementado no ajuste de escala)

        Dim deslxprev As Single 'para simular o afastamento das rodas para medir o juego lateral
        If Preview.Monta_CkBox8.Checked Then
            ' Every point drawn for this wheel adds deslxprev, so anything new drawn for it must
            ' add deslxprev too.
            deslxprev = Ec * escformdes
            ' This is half a tooth pitch, for example 9 degrees for Z2 = 20. The offset wheel is
            ' turned tooth against tooth instead of meshing.
            deslangprev = 360 / 2 / Z2 'simula meio dente de desajuste para contrariar o encaixe
        Else
            deslxprev = 0
            deslangprev = 0
        End If

        Dim xF1(ntpr) As Single
        Dim yF1(ntpr) As Single
        Dim xF1escala(ntpr) As Single
        Dim yF1escala(ntpr) As Single
        Dim xF1escalaEsp(ntpr) As Single
        Dim yF1escalaEsp(ntpr) As Single
        Dim transp_tm_2 As Integer = 0
        Dim transp_P As Integer = 0

        '    'CALCULO DAS COORDENADAS DO PERFIL-------------------------------------------------------------------------------------------------
        Dim z_A As Double
        Dim z_B As Double
        Dim z_C As Double
        Dim z_D As Double
        Dim z_E As Double
        Dim z_para(ntpr) As Double
        Dim x1(ntpr) As Single
        Dim y1(ntpr) As Single
        Dim rmeiodente As Double 'raio do primeiro ponto

        DE2 = Folha1.DE2c.Text
        DI2 = Folha1.DI2c.Text

        xF1(0) = DE2
        Dim passoyF1 As Double
        ' This is the diameter step from tip down to root. For example, DE2 = 110 and DI2 = 87.5
        ' give 0.225 per point over 100 points.
        passoyF1 = (DE2 - DI2) / ntpr
        z_B = (DB2 / xF1(0))
        z_A = Math.Acos(z_B)
        z_C = Math.Tan(z_A) - z_A
        ' The tangent of the helix angle scales with diameter. At xF1 = DP2 this is Betarad
        ' itself.
        z_E = Math.Atan(Math.Tan(Betarad) * (xF1(0) / DP2))
        z_D = Math.Tan(z_E) - z_E
        Dim anguloapontado1 As Double
        ' This is half the tooth's angular thickness at diameter xF1. It is the pitch-circle half
        ' angle (pi + 4·X2·tan alpha)/(2·Z2), plus evoapf, less the involute at this diameter. For
        ' Z2 = 20 and X2 = 0 the first term is pi/40, or 4.5 degrees.
        anguloapontado1 = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - z_C

        ' The tooth is centred on the +Y axis, so x is the half width and y the height. With
        ' Betarad = 0 the cosine terms are 1 and x reduces to r·sin(anguloapontado1).
        x1(0) = xF1(0) * (((Math.Sin(anguloapontado1 * (Math.Cos(z_E) ^ 3))) / (Math.Cos(z_E) ^ 2)) / 2) 'X
        y1(0) = xF1(0) * (Math.Cos(anguloapontado1) / 2) 'Y
        xF1escala(0) = x1(0) * escformdes 'Xj=0
        yF1escala(0) = y1(0) * escformdes ' YJ=0

        Dim z_I_2 As Integer = ntpr
        For z_I_2_cnt As Integer = 1 To z_I_2
            xF1(z_I_2_cnt) = xF1(0) - (passoyF1 * z_I_2_cnt)


            ' Acos(DB2 / xF1) below is defined only at or above the base circle. The first point
            ' under DB2 is pinned to DB2, where Acos(1) = 0 and the involute is 0, and that point
            ' ends the flank.
            If xF1(z_I_2_cnt) < DB2 Then
                'forçar o ultimo ponto a coquir com a base (presume-se que é a base)
                xF1(z_I_2_cnt) = DB2
                transp_tm_2 = 1
                transp8 = transp_tm_2
            End If

            '        'CALCULO DAS COORDENADAS RELATIVO AO PONTO INICIAL DE ANGULO 0 SIMETRICO NO X

            '        'CALCULO DO ANGULO APONTADO AO PONTO DE TRABALHO
            z_B = (DB2 / xF1(z_I_2_cnt))
            z_A = Math.Acos(z_B)
            z_C = Math.Tan(z_A) - z_A

            '        'angulo de pressao naquele ponto escreve-se Beta em inves de alfaT para diston-guir do outro
            z_E = Math.Atan(Math.Tan(Betarad) * (xF1(z_I_2_cnt) / DP2))
            '        'find recta  função de Beta
            z_D = Math.Tan(z_E) - z_E
            anguloapontado1 = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - z_C

            '        'definir x2 e y2 como função da recta e do angulo aponatdo do dente 1
            x1(z_I_2_cnt) = xF1(z_I_2_cnt) * (((Math.Sin(anguloapontado1 * (Math.Cos(z_E) ^ 3))) / (Math.Cos(z_E) ^ 2)) / 2)
            y1(z_I_2_cnt) = xF1(z_I_2_cnt) * (Math.Cos(anguloapontado1) / 2)

            xF1escala(z_I_2_cnt) = x1(z_I_2_cnt) * escformdes
            yF1escala(z_I_2_cnt) = y1(z_I_2_cnt) * escformdes

            XF1escalaPRE(z_I_2_cnt) = xF1escala(z_I_2_cnt)
            YF1escalaPRE(z_I_2_cnt) = yF1escala(z_I_2_cnt)

            If z_I_2_cnt < 2 Then
            End If
            'transportar pontos da face esquerda (voadura do FB ate ao FT) para a face direita. 
            If transp_tm_2 = 1 Then
                Dim alfafr2 As Single
                ' This is the polar angle of the last point above the base circle. The root point
                ' in slot 100 is placed on the root circle at the same angle, which gives a radial
                ' line below the base. Atan(y/x) does not depend on scale, so the unscaled x1 and
                ' y1 give the same angle.
                alfafr2 = Math.Atan(y1(z_I_2_cnt - 1) / x1(z_I_2_cnt - 1))
                'constuir o lado direito
                yF1escala(100) = (DI2 / 2) * escformdes * Math.Sin(alfafr2)
                xF1escala(100) = (DI2 / 2) * escformdes * Math.Cos(alfafr2)
                XF1escalaPRE(100) = xF1escala(100)
                YF1escalaPRE(100) = yF1escala(100)

                If Preview.CheckBox7.Checked = False Then
                End If
                ' transp7 is set here when the profile crosses DB2, which needs DI2 below DB2;
                ' otherwise it is set after the loop to the last point.
                transp7 = z_I_2_cnt
                transp11 = XF1escalaPRE(z_I_2_cnt - 1)
                transp12 = YF1escalaPRE(z_I_2_cnt - 1)
                transp13 = XF1escalaPRE(100)
                transp14 = YF1escalaPRE(100)
                Exit For
            End If

        Next
        If transp_tm_2 = 0 Then
            transp7 = ntpr
            transp11 = XF1escalaPRE(ntpr)
            transp12 = YF1escalaPRE(ntpr)
            transp13 = XF1escalaPRE(ntpr)
            transp14 = YF1escalaPRE(ntpr)
        End If

        'DESENHAR O CIRCULO DE CABEÇA
        Dim rectcirclehead As Rectangle
        rectcirclehead.X = (-DE2 / 2) * escformdes + centroformx + DXform + deslxprev 'desloca  a roda para o lado direito
        rectcirclehead.Y = (-DE2 / 2) * escformdes + centroformy + DYform
        rectcirclehead.Width = (DE2) * (escformdes)
        rectcirclehead.Height = (DE2) * (escformdes)
        ' Rectangle fields are Integer, so position and size round to whole pixels.
        myGraphicsr2.DrawArc(estilo_lin_prev_2_cir_pri, rectcirclehead, 0, 360)

        'DESENHAR O CIRCULO INTERIOR
        Dim rectcirclebot As Rectangle
        rectcirclebot.X = (-DI2 / 2) * escformdes + centroformx + DXform + deslxprev 'desloca  a roda para o lado direito
        rectcirclebot.Y = (-DI2 / 2) * escformdes + centroformy + DYform
        rectcirclebot.Width = (DI2) * (escformdes)
        rectcirclebot.Height = (DI2) * (escformdes)
        myGraphicsr2.DrawArc(estilo_lin_prev_2_cir_pri, rectcirclebot, 0, 360)


        'DESENHAR O CIRCULO BASE
        If Preview.CheckBox9.Checked Then
            Dim rectcirclebas As Rectangle
            rectcirclebot.X = (-DB2 / 2) * escformdes + centroformx + DXform + deslxprev 'desloca  a roda para o lado direito
            rectcirclebot.Y = (-DB2 / 2) * escformdes + centroformy + DYform
            rectcirclebot.Width = (DB2) * (escformdes)
            rectcirclebot.Height = (DB2) * (escformdes)
            myGraphicsr2.DrawArc(estilo_lin_prev_2_cir_bas, rectcirclebot, 0, 360)
        End If

        For prev_2_z2 As Double = 1 To Z2

            'tracar face esquerda (voadura do FB ate ao FT)
            transp6 = prev_2_z2 'este transporta o z2 p a rotina de desenho do dente basico
            For prev_2_z_2 As Double = 1 To transp7 'este varia do k=2 ao transp7-1 do desenho na face de Fr1=circ de pontas e sube para aface direita tambem
                transp9 = prev_2_z_2
                x1a0 = XF1escalaPRE(prev_2_z_2)
                y1a0 = YF1escalaPRE(prev_2_z_2)
                'ang=à rotação
                angrot = (-360 / Z2 * prev_2_z2) + deslangprev
                ' The rotation is fed through x1a0, y1a0 and angrot, and the result is read back
                ' from x1af and y1af. All three inputs must be set before each call.
                Call Rotacionar_pontos_v1.Gira_pontos_1()
                x1(prev_2_z_2) = x1af
                y1(prev_2_z_2) = y1af

                xF1escala(prev_2_z_2) = x1(prev_2_z_2)
                yF1escala(prev_2_z_2) = y1(prev_2_z_2)

                If prev_2_z_2 < 2 Then
                Else
                    ' Screen Y grows downward, so y is negated. Each segment joins point k-1 to
                    ' point k, starting at k = 2.
                    myGraphicsr2.DrawLine(estilo_lin_prev_2_rp_tr, xF1escala(prev_2_z_2 - 1) + centroformx + DXform + deslxprev, -1 * yF1escala(prev_2_z_2 - 1) + centroformy + DYform, xF1escala(prev_2_z_2) + centroformx + DXform + deslxprev, -1 * yF1escala(prev_2_z_2) + centroformy + DYform)
                    ' Negating x after the rotation mirrors across the vertical line through the
                    ' wheel centre. The mirrored flank therefore lands on the tooth at the
                    ' opposite rotation angle.
                    myGraphicsr2.DrawLine(estilo_lin_prev_2_rp_tr, -1 * xF1escala(prev_2_z_2 - 1) + centroformx + DXform + deslxprev, -1 * yF1escala(prev_2_z_2 - 1) + centroformy + DYform, -1 * xF1escala(prev_2_z_2) + centroformx + DXform + deslxprev, -1 * yF1escala(prev_2_z_2) + centroformy + DYform)

                End If
            Next


            ' Without fillets, a straight line joins the last involute point to the root point in
            ' slot 100. It is turned like the flank of this tooth.
            If Preview.CheckBox7.Checked = False Then
                'rodar à face esquerdo do primeiro(transp7) ao ultimo ponto(100)
                x1a0 = transp11 '  primeiro 
                y1a0 = transp12 ' ultimo
                'ang vai calcular o angulo de rotação 
                angrot = (-360 / Z2 * transp6) + deslangprev
                Call Rotacionar_pontos_v1.Gira_pontos_1()
                transp15 = x1af
                transp16 = y1af

                x1a0 = transp13 '  primeiro 
                y1a0 = transp14 ' ultimo
                'ang vai calcular o angulo de rotação
                angrot = (-360 / Z2 * transp6) + deslangprev
                Call Rotacionar_pontos_v1.Gira_pontos_1()
                transp17 = x1af
                transp18 = y1af

                myGraphicsr2.DrawLine(estilo_lin_prev_2_cab_tr, transp15 + centroformx + DXform + deslxprev, -1 * transp16 + centroformy + DYform, transp17 + centroformx + DXform + deslxprev, -1 * transp18 + centroformy + DYform)
                myGraphicsr2.DrawLine(estilo_lin_prev_2_cab_tr, -1 * transp15 + centroformx + DXform + deslxprev, -1 * transp16 + centroformy + DYform, -1 * transp17 + centroformx + DXform + deslxprev, -1 * transp18 + centroformy + DYform)
            End If
        Next


        If Preview.CheckBox7.Checked = True Then
            'construir o troco de cabeça no perfil esquerdo apartir da face esquerda do primeiro dente e replicar para os id z2, no lado esquerdo e direito, 
            'em seguida rodar para os varios ângulos
            If transp_tm_2 = 1 Then
                ' A fillet of radius RP2 fits between the root and base circles only when their
                ' radial gap exceeds RP2.
                If (DB2 - DI2) / 2 > RP2 Then
                    'pontos coordenas dos troco de cabeça na face esquerda
                    'geração dos pontos para desenho do troco de cabeça (este codigo foi replicado para alterar o sentido de construção deste sentido 
                    'direto Base-Cabeça para o inverso Cabeça-Base 
                    'para o caso de o diametro de base ser menor que o diametro interior (neste caso as rodas helicoidais sem colar)
                    Dim xoHrc(30), yoHrc(30), lin_rotrc(30), lin_rorodsrc(30) As Double
                    'Passo angular das retas CoS a partir do ang da h1=alfafrad
                    Dim lambdat1rc(30) As Double
                    Dim Coor_txt_rotrc As String = ""
                    ' These locals shadow the module values up to the matching End If. This block
                    ' therefore uses the Definicoes values, including DI2, and not the DI2 read
                    ' from Folha1 at the top.
                    Dim Mn, Z2, DP2, DI2, DB2, Alfa, Beta, SSo2, RP2 As Double
                    Mn = Definicoes.Mn
                    Z2 = Definicoes.Z2
                    DP2 = Definicoes.DP2
                    DI2 = Definicoes.DI2
                    DB2 = Definicoes.DB2
                    Alfa = Definicoes.Alfa
                    Beta = Definicoes.Beta
                    SSo2 = Definicoes.SSo2
                    RP2 = Definicoes.RP2
                    'gerador de pontos no perfil de recta d CoS
                    Dim Passorc As Double
                    Dim lambdat2rc As Double
                    Dim Vzi1rc, Vzi2rc, Vzi3rc, z_a2rc, z_b2rc, z_c2rc, z_d2rc, z_e2rc, z_f2rc, z_g2rc, z_I1rc As Double
                    lambdat1rc(1) = DB2 / 2
                    lambdat1rc(30) = DI2 / 2 + RP2
                    ' This makes thirty equal radius steps from the base radius down to the fillet
                    ' centre radius. For example, DB2 = 94, DI2 = 80 and RP2 = 1.5 run from 47 to
                    ' 41.5 in steps of about 0.183.
                    Passorc = (lambdat1rc(1) - lambdat1rc(30)) / 30
                    lambdat2rc = lambdat1rc(1) - Passorc
                    ' usarr , vzi 1,2 e 3 quando puder para escrever a funçao 
                    Vzi1rc = (Math.Log(lambdat1rc(1) - lambdat1rc(30) + 1)) / ((30 - 1))
                    For z_IN1rc = 1 To 30
                        If lambdat2rc < lambdat1rc(30) Then lambdat2rc = lambdat1rc(30)
                        z_a2rc = (DP2 / 2 - DI2 / 2 - RP2)  'cateto defoado final
                        ' The Acos argument is (DI2/2 + RP2)/lambdat2rc, since DP2/2 - z_a2rc
                        ' equals DI2/2 + RP2. The clamp above keeps that ratio at most 1. Without
                        ' it, a rounding overshoot past the last radius would give NaN.
                        z_b2rc = Math.Acos((DP2 / 2 - z_a2rc) / lambdat2rc)
                        z_c2rc = (z_a2rc * Math.Tan(z_b2rc)) / (DP2 / 2) - Math.Tan(z_b2rc) + z_b2rc
                        '1ª coordenada do circulo de rotação
                        z_d2rc = Math.Sqrt((lambdat2rc ^ 2) - ((DP2 / 2 - z_a2rc) ^ 2))
                        'coor 2 do ponto de rotação do circ de rotação
                        z_f2rc = Math.Atan((((DP2 / 2 - z_a2rc) - ((lambdat2rc ^ 2) / (DP2 / 2))) / z_d2rc))
                        'raio intermedio ANG FI
                        z_e2rc = Math.Sqrt((lambdat2rc ^ 2) + (RP2 * (RP2 - (2 * lambdat2rc * Math.Sin(z_f2rc)))))
                        z_g2rc = Math.Atan(((Math.Cos(z_f2rc)) / ((lambdat2rc / RP2) - Math.Sin(z_f2rc)))) + z_c2rc
                        'raio intermedio ANG FI FIM
                        'ang de saida da zona de cabeça DL
                        Vzi2rc = (DP2 * Math.PI) / Z2 - SSo2 'espeçura saida
                        Vzi3rc = (Vzi2rc / 2) - ((DP2 / 2 - DI2 / 2) * Math.Tan(Alfa * Math.PI / 180)) - (Math.Tan(((Math.PI / 4) - ((Math.PI / 2) * ((Math.Tan(Alfa * Math.PI / 180)) / Math.PI)))) * RP2)
                        'calcular o valor de omega menos um_mesmo
                        z_I1rc = 180 / Math.PI * ((Math.PI / Z2) - (Vzi3rc / (DP2 / 2)) - z_g2rc) * Math.PI / 180

                        ' The angle is measured from +Y, as for the flank points, so the fillet
                        ' meets the involute.
                        xoHrc(z_IN1rc) = z_e2rc * Math.Sin(z_I1rc) * escformdes
                        yoHrc(z_IN1rc) = z_e2rc * Math.Cos(z_I1rc) * escformdes
                        Coor_txt_rotrc = Coor_txt_rotrc & CStr(xoHrc(z_IN1rc)) & "," & CStr(yoHrc(z_IN1rc)) & Environment.NewLine

                        ' The first segment starts at the last involute point, so the fillet joins
                        ' the flank without a gap.
                        If z_IN1rc = 1 Then
                            transp15 = transp11
                            transp16 = -1 * transp12
                        Else
                            transp15 = xoHrc(z_IN1rc - 1)
                            transp16 = -1 * (yoHrc(z_IN1rc - 1))
                        End If
                        transp17 = xoHrc(z_IN1rc) 'transp ponto sensor
                        transp18 = -1 * (yoHrc(z_IN1rc))
                        ' Points are stored one index up so slot 1 can hold the involute joint.
                        ' The 31 points give 30 segments.
                        X1troc(z_IN1rc + 1) = transp17
                        Y1troc(z_IN1rc + 1) = -1 * (transp18)
                        lambdat2rc = lambdat2rc - Passorc
                    Next
                    X1troc(1) = transp11
                    Y1troc(1) = transp12
                    Dim Param1 = " "
                    Dim Param2 = " "
                    ' X1troc and Y1troc use slots 1 to 31 for the source points, 51 to 81 for the
                    ' turned left fillet and 101 to 131 for the turned mirror. Indices reach 131.
                    For z_N As Double = 0 To (Z2 - 1)
                        For z_IN1rc = 1 To 31
                            'codigo inicial
                            '         x1a0 e y1a0 recebem os pontos x1 e y1 do dente base na face esq onde a base e o perfil deverão interceptar-se,
                            '         ang=à rotação
                            x1a0 = X1troc(z_IN1rc)
                            y1a0 = 1 * Y1troc(z_IN1rc)
                            angrot = ((-360 / Z2) * z_N) + deslangprev
                            'Primeiro tem que se obter os pontos da face esquerda
                            Call Rotacionar_pontos_v1.Gira_pontos_1()
                            X1troc(50 + z_IN1rc) = x1af
                            Y1troc(50 + z_IN1rc) = y1af
                            ' Here the mirror comes before the rotation, so both fillets of a
                            ' tooth share one angle. The flanks, in contrast, are mirrored after
                            ' turning.
                            x1a0 = -1 * X1troc(z_IN1rc)
                            y1a0 = 1 * Y1troc(z_IN1rc)
                            angrot = ((-360 / Z2) * z_N) + deslangprev
                            Call Rotacionar_pontos_v1.Gira_pontos_1()
                            X1troc(100 + z_IN1rc) = x1af
                            Y1troc(100 + z_IN1rc) = y1af

                        Next
                        'Codigo final
                        For z_IN1rc = 1 To 30

                            myGraphicsr2.DrawLine(estilo_lin_prev_2_cab, X1troc(50 + z_IN1rc) + centroformx + DXform + deslxprev, -1 * Y1troc(50 + z_IN1rc) + centroformy + DYform, X1troc(50 + z_IN1rc + 1) + centroformx + DXform + deslxprev, -1 * Y1troc(50 + z_IN1rc + 1) + centroformy + DYform)
                            myGraphicsr2.DrawLine(estilo_lin_prev_2_cab, X1troc(100 + z_IN1rc) + centroformx + DXform + deslxprev, -1 * Y1troc(100 + z_IN1rc) + centroformy + DYform, X1troc(100 + z_IN1rc + 1) + centroformx + DXform + deslxprev, -1 * Y1troc(100 + z_IN1rc + 1) + centroformy + DYform)
                        Next
                    Next
                Else
                    Dim catetoboe, catetoboe2, anguloboe, raioboe, diamboe As Double
                    Dim raiocentroboe As Double = DI2 / 2 + RP2
                    ' The Sqrt needs DI2/2 + RP2 to be at least DB2/2. In this branch the gap (DB2
                    ' - DI2)/2 is at most RP2, which ensures that.
                    catetoboe = Math.Sqrt((raiocentroboe ^ 2) - ((DB2 / 2) ^ 2))
                    catetoboe2 = catetoboe - RP2
                    anguloboe = Math.Atan(catetoboe2 / (DB2 / 2))
                    raioboe = Math.Sqrt((catetoboe2 ^ 2) + ((DB2 / 2) ^ 2))
                    diamboe = raioboe * 2
                    Dim z_B_boe As Double = DB2 / diamboe
                    Dim z_A_boe As Double = Math.Acos(z_B_boe)
                    Dim z_C_boe As Double = Math.Tan(z_A_boe) - z_A_boe
                    Dim z_E_boe As Double = Math.Atan(Math.Tan(Betarad) * (diamboe / DP2))
                    Dim z_D_boe As Double = Math.Tan(z_E_boe) - z_E_boe
                    Dim anguloapontadoboe As Double = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - z_C_boe
                    Dim xboe As Double = diamboe * ((Math.Sin(anguloapontadoboe * (Math.Cos(z_E_boe) ^ 3))) / (Math.Cos(z_E_boe) ^ 2)) / 2
                    Dim yboe As Double = diamboe * Math.Cos(anguloapontadoboe) / 2
                    Dim angpontoboe As Double = Math.Atan(xboe / yboe)
                    Dim xcentroboe As Double = RP2 * Math.Cos(anguloboe - angpontoboe) + xboe
                    Dim ycentroboe As Double = RP2 * Math.Sin(anguloboe - angpontoboe) + yboe
                    Dim angini1boe As Double = 180 + (anguloboe - angpontoboe) * 180 / Math.PI
                    Dim angini2boe As Double = 180 + Math.Atan(ycentroboe / xcentroboe) * 180 / Math.PI
                    Dim angfim2boe As Double
                    Dim angfim1boe As Double = 360 - (anguloboe - angpontoboe) * 180 / Math.PI
                    angfim2boe = 360 - Math.Atan(ycentroboe / xcentroboe) * 180 / Math.PI
                End If
            Else
                Dim catetoboe, catetoboe2, anguloboe, raioboe, diamboe As Double
                Dim raiocentroboe As Double = DI2 / 2 + RP2
                ' Here the flank never dropped below DB2, so DI2/2 is not below DB2/2. For RP2 of
                ' zero or more, the Sqrt argument is not negative.
                catetoboe = Math.Sqrt((raiocentroboe ^ 2) - ((DB2 / 2) ^ 2))
                catetoboe2 = catetoboe - RP2
                anguloboe = Math.Atan(catetoboe2 / (DB2 / 2))
                raioboe = Math.Sqrt((catetoboe2 ^ 2) + ((DB2 / 2) ^ 2))
                diamboe = raioboe * 2
                Dim z_B_boe As Double = DB2 / diamboe
                Dim z_A_boe As Double = Math.Acos(z_B_boe)
                Dim z_C_boe As Double = Math.Tan(z_A_boe) - z_A_boe
                Dim z_E_boe As Double = Math.Atan(Math.Tan(Betarad) * (diamboe / DP2))
                Dim z_D_boe As Double = Math.Tan(z_E_boe) - z_E_boe
                Dim anguloapontadoboe As Double = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - z_C_boe
                Dim xboe As Double = diamboe * ((Math.Sin(anguloapontadoboe * (Math.Cos(z_E_boe) ^ 3))) / (Math.Cos(z_E_boe) ^ 2)) / 2
                Dim yboe As Double = diamboe * Math.Cos(anguloapontadoboe) / 2
                Dim angpontoboe As Double = Math.Atan(xboe / yboe)
                Dim xcentroboe As Double = RP2 * Math.Cos(anguloboe - angpontoboe) + xboe
                Dim ycentroboe As Double = RP2 * Math.Sin(anguloboe - angpontoboe) + yboe
                Dim angini1boe As Double = 180 + (anguloboe - angpontoboe) * 180 / Math.PI
                Dim angini2boe As Double = 180 + Math.Atan(ycentroboe / xcentroboe) * 180 / Math.PI
                Dim angfim2boe As Double
                Dim angfim1boe As Double = 360 - (anguloboe - angpontoboe) * 180 / Math.PI
                angfim2boe = 360 - Math.Atan(ycentroboe / xcentroboe) * 180 / Math.PI
            End If
        End If

        'A GRAVAÇÃO DOS DADOS PARA O PERFIL TRANSVERSAL SERÁ FEITO NO PERFIL VIRTUAL E SERÁ ATRIBUIDO PELO PROGRAMADOR
        'Ao PERFIL REAL TRANSVERSAL ASSOCIADO AO SEU NIVEL DE CIRCULO DE FORÇA no ponto bem definido para poder ser possivel
        'dar ao programador a possibilidade de poder usar sem falhas as ferramentas do programa

        '************************************************************************************************************************************************
        'END DRAWING
        estilo_lin_prev_2.Dispose()
        estilo_lin_prev_2_cab.Dispose()
        estilo_lin_prev_2_cab_tr.Dispose()
        estilo_lin_prev_2_rp.Dispose()
        estilo_lin_prev_2_rp_tr.Dispose()
        estilo_lin_prev_2_cir_pri.Dispose()
        estilo_lin_prev_2_cir_bas.Dispose()
        estilo_lin_prev_2_int.Dispose()
    End Sub


    '*************************************************************************************************************************************

End Module
