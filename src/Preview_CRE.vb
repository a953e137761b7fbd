''' <summary>
''' Form that previews the pinion-and-rack calculation and saves the preview as an image. On load it
''' formats the input texts and applies the global theme colours. The draw, scale and background
''' handlers share the same steps. They check the freeze checkbox, optionally clear the picture box
''' and create a new bitmap when PrintGerar_CRE is 0. Then, for whichever of the two checkboxes is
''' ticked, they copy that set's "pc" globals into the shared G4 globals and call a redraw routine
''' in another module. PrintGerar_CRE, PrintImagem_CRE and centroformxpr_CRE are shared with those
''' routines, and most handlers put centroformxpr_CRE back to 300 on exit.
''' </summary>
Public Class Preview_CRE
    Private Sub Preview_CRE_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The factor text is replaced from the preferences form on every load, so a value typed
        ' here before closing does not survive a reopen.
        FatorAjEscc_CRE.Text = Preferencias.TextBox3.Text
        ' The fifth FormatNumber argument turns digit grouping off, so the text stays free of
        ' thousands separators, and casa sets the decimal places; Load runs no IsNumeric check
        ' first, so non-numeric text here makes FormatNumber throw.
        DiaQQc2_CRE.Text = FormatNumber(DiaQQc2_CRE.Text, casa, , , TriState.False)
        FatorAjEscc_CRE.Text = FormatNumber(FatorAjEscc_CRE.Text, casa, , , TriState.False)
        escformc_CRE.Text = escform_CRE
        'Altera Cores do Formulário
        Me.BackColor = fundocolor
        Me.GroupBox1_CRE.ForeColor = Textocolor
        Me.GroupBox2_CRE.ForeColor = Textocolor
        Me.GroupBox3_CRE.ForeColor = Textocolor
        Me.Label2_CRE.ForeColor = Textocolor
        Me.Label3_CRE.ForeColor = Textocolor
        Me.Label5_CRE.ForeColor = Textocolor
        Me.Label6_CRE.ForeColor = Textocolor
        Me.CheckBox1_CRE.ForeColor = Textocolor
        Me.CheckBox2_CRE.ForeColor = Textocolor
        Me.CheckBox7_CRE.ForeColor = Textocolor
        Me.CheckBox3_CRE.ForeColor = Textocolor
        Me.CheckBox4_CRE.ForeColor = Textocolor
        Me.CheckBox5_CRE.ForeColor = Textocolor
        Me.Congel_CkBox6_CRE.ForeColor = Textocolor
        Me.CheckBox10_CRE.ForeColor = Textocolor
        Me.CheckBox6_CRE.ForeColor = Textocolor
        Me.Monta_CkBox8_CRE.ForeColor = Textocolor
        Me.CheckBox9_CRE.ForeColor = Textocolor
        Me.Evoinfinta6_CRE.ForeColor = Textocolor
        Me.DiaQQck2_CRE.ForeColor = Textocolor
        Me.DPcalcc_CRE.ForeColor = Textocolor
        Me.DPcorrigc_CRE.ForeColor = Textocolor
        Me.GroupBox4_CRE.ForeColor = Textocolor

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3_desenhar_CRE.Click
        Dim L, H As Integer
        Dim limit As Integer

        'analise de erro - mensagem sobre valores incoerentes
        Dim i As Object

        ' An empty DE2cpc on Cremalheira_1 is taken to mean no calculation has run yet, so the G4
        ' values below would have nothing to copy.
        If Cremalheira_1.DE2cpc.Text = "" Then
            i = MsgBox("É necessário executar um cálculo de pinhão e cremalheira para usar esse módulo")
            Exit Sub
        End If
        If Not IsNumeric(DiaQQc2_CRE.Text) Or Not IsNumeric(FatorAjEscc_CRE.Text) Then
            i = MsgBox("Informe valores numéricos para o diâmetro e o fator")
            Exit Sub
        End If
        ' When frozen, the picture box is not refreshed and PrintGerar_CRE becomes 1, so no new
        ' bitmap is made and the next drawing goes over the existing image.
        If Congel_CkBox6_CRE.Checked = False Then
            PictureBox2_CRE.Refresh()
            PrintGerar_CRE = 0
        Else
            PrintGerar_CRE = 1
        End If
        ' Reformatting happens only after the IsNumeric check, so FormatNumber cannot throw here.
        DiaQQc2_CRE.Text = FormatNumber(DiaQQc2_CRE.Text, casa, , , TriState.False)
        FatorAjEscc_CRE.Text = FormatNumber(FatorAjEscc_CRE.Text, casa, , , TriState.False)

        ' The bitmap matches the picture box's current size, e.g. a 400 by 300 box gives a 400 by
        ' 300 bitmap that later saves as a PNG of that size.
        If PrintGerar_CRE = 0 Then
            L = PictureBox2_CRE.Width
            H = PictureBox2_CRE.Height
            PrintImagem_CRE = New System.Drawing.Bitmap(L, H)
        End If

        Variaveis_do_Preview_CRE()
    End Sub
    Private Sub Variaveis_do_Preview_CRE()
        ' chamar sub rotina que executa as variáveis usadas após o click Enviar_Click   
        If CheckBox1_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z1pc
            DPG4 = DP1pc
            DEG4 = DE1pc
            DIG4 = DI1pc
            DBG4 = DB1pc
            SSoG4 = SSo1pc
            RPG4 = RP1pc
            XG4 = X1pc
            ' RODAG4 records which set, 1 or 2, the G4 values came from.
            RODAG4 = 1
            contag4 = 0
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE1pc
            DPdesloG4 = DPdeslo1pc
            ECRealG4 = ECRealpc

            PrintGerar_CRE = 1
            ' Set 1 is redrawn through Redesenha_preview_cremalheira.Chama_botao_contato, while
            ' set 2 uses Preview_generico_a90_v5_CRE.
            Redesenha_preview_cremalheira.Chama_botao_contato()
            ' These three buttons become usable only after a first drawing.
            Button1_CRE.Enabled = True
            Button2_CRE.Enabled = True
            Button4_CRE.Enabled = True
        End If
        If CheckBox2_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z2pc
            DPG4 = DP2pc
            DEG4 = DE2pc
            DIG4 = DI2pc
            DBG4 = DB2pc
            SSoG4 = SSo2pc
            RPG4 = RP2pc
            XG4 = X2pc
            RODAG4 = 2
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE2pc
            DPdesloG4 = DPdeslo2pc
            ECRealG4 = ECRealpc

            PrintGerar_CRE = 1
            Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()

            Button1_CRE.Enabled = True
            Button2_CRE.Enabled = True
            Button4_CRE.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Copies the same fields as Variaveis_do_Preview_CRE, but takes ECReal instead of ECRealpc,
    ''' sends both sets through Preview_generico_a90_v5_CRE and leaves the button states alone.
    ''' </summary>
    Private Sub Variaveis_das_funções()
        '################ aqui inverterá pq não foi a coisa inicial
        Dim L As Integer
        Dim H As Integer
        ' chamar sub rotina que executa as variáveis usadas após o click Enviar_Click   
        If CheckBox1_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z1pc
            DPG4 = DP1pc
            DEG4 = DE1pc
            DIG4 = DI1pc
            DBG4 = DB1pc
            SSoG4 = SSo1pc
            RPG4 = RP1pc
            XG4 = X1pc
            RODAG4 = 1
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE1pc
            DPdesloG4 = DPdeslo1pc
            ECRealG4 = ECReal

            '################ aqui inverterá pq não foi a coisa inicial
            PrintGerar_CRE = 1

            Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()
        End If

        If CheckBox2_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z2pc
            DPG4 = DP2pc
            DEG4 = DE2pc
            DIG4 = DI2pc
            DBG4 = DB2pc
            SSoG4 = SSo2pc
            RPG4 = RP2pc
            XG4 = X2pc
            RODAG4 = 2
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE2pc
            DPdesloG4 = DPdeslo2pc
            ECRealG4 = ECReal

            '################ aqui inverterá pq não foi a coisa inicial
            PrintGerar_CRE = 1

            Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()

        End If

    End Sub

    ''' <summary>
    ''' Redraws the preview at a scale derived from the tooth value, shifted horizontally by a
    ''' quarter of the diameter difference.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4_CRE.Click
        Dim opc As Integer
        Dim D, L, H As Integer
        Dim dif As Single
        PrintGerar_CRE = 0
        ' In montage mode with set 2 ticked, the centre is set to 300, the same value it gets on
        ' exit.
        If Monta_CkBox8_CRE.Checked = True Then
            If CheckBox2_CRE.Checked = True Then
                centroformxpr_CRE = 300
            End If

        End If

        If Congel_CkBox6_CRE.Checked = False Then
            ' The horizontal offset is a quarter of the diameter difference, e.g. DP1pc 40 and
            ' DP2pc 20 give dif 5.
            dif = (DP1pc - DP2pc) / 4
            PictureBox2_CRE.Refresh()
            primeiraimg_CRE = 2
            If PrintGerar_CRE = 0 Then
                L = PictureBox2_CRE.Width
                H = PictureBox2_CRE.Height
                PrintImagem_CRE = New System.Drawing.Bitmap(L, H)
            End If
            If CheckBox1_CRE.Checked = True Then
                MG4 = Mnpc
                ZG4 = Z1pc
                DPG4 = DP1pc
                DEG4 = DE1pc
                DIG4 = DI1pc
                DBG4 = DB1pc
                SSoG4 = SSo1pc
                RPG4 = RP1pc
                XG4 = X1pc
                RODAG4 = 1
                AHG4 = Betapc
                AHRADG4 = Betaradpc
                ALFARADG4 = Alfaradpc
                EVOAPFG4 = evoapfpc
                FE1G4 = FE1pc
                DPdesloG4 = DPdeslo1pc
                ECRealG4 = ECReal

                ' Int truncates the scale, e.g. SSoG4 3.14 with the global FatorAjEsc_CRE 1 gives
                ' 100/3.14 = 31.85, so 31; this uses the global factor, not the text box.
                Dim escala As Single = Int(100 / (SSoG4 * FatorAjEsc_CRE))
                escform_CRE = escala
                escformc_CRE.Text = escform_CRE

                ' With dif 5, scale 31 and factor 1 the offset is -155; only the set 1 branch
                ' updates DX and DY, so set 2 alone leaves them as they were.
                DXformc_CRE.Text = -dif * escform_CRE * FatorAjEsc_CRE
                DYformc_CRE.Text = 0 * escform_CRE

                PrintGerar_CRE = 1
                Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()

            End If
            If CheckBox2_CRE.Checked = True Then

                MG4 = Mnpc
                ZG4 = Z2pc
                DPG4 = DP2pc
                DEG4 = DE2pc
                DIG4 = DI2pc
                DBG4 = DB2pc
                SSoG4 = SSo2pc
                RPG4 = RP2pc
                XG4 = X2pc
                RODAG4 = 2
                AHG4 = Betapc
                AHRADG4 = Betaradpc
                ALFARADG4 = Alfaradpc
                EVOAPFG4 = evoapfpc
                FE1G4 = FE2pc
                DPdesloG4 = DPdeslo2pc
                ECRealG4 = ECReal
                PrintGerar_CRE = 1
                Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()

            End If

        End If
        ' Reset on every exit, so any centre change made above lasts only for this handler's
        ' drawing.
        centroformxpr_CRE = 300
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3_CRE.CheckedChanged

    End Sub

    ''' <summary>
    ''' Redraws the preview at a scale of 1, using escformdes_CRE for the offsets.
    ''' </summary>
    Private Sub Button2_CRE_Click(sender As Object, e As EventArgs) Handles Button2_CRE.Click

        PrintGerar_CRE = 0
        If Monta_CkBox8_CRE.Checked = True Then
            If CheckBox2_CRE.Checked = True Then
                ' In montage mode with set 2, the centre moves left by half of ECReal times
                ' escformdes_CRE, e.g. ECReal 50 and escformdes_CRE 2 give 300 - 50 = 250 when
                ' starting from 300.
                centroformxpr_CRE = centroformxpr_CRE - ((ECReal / 2) * escformdes_CRE)
            End If
        End If
        If Congel_CkBox6_CRE.Checked = False Then
            escformc_CRE.Text = 1
            Dim dif As Single
            dif = (DP1pc - DP2pc) / 4
            DXformc_CRE.Text = -dif * escformdes_CRE
            DYformc_CRE.Text = 0 * escformdes_CRE

            PictureBox2_CRE.Refresh()
            Dim L As Integer
            Dim H As Integer
            primeiraimg_CRE = 2
            If PrintGerar_CRE = 0 Then
                L = PictureBox2_CRE.Width
                H = PictureBox2_CRE.Height
                PrintImagem_CRE = New System.Drawing.Bitmap(L, H)
            End If
            ' escform_CRE is set to 1 before the redraw so the drawing routine works at unit
            ' scale.
            escform_CRE = 1
            Redesenha_preview_cremalheira.Chama_botao_contato()
        End If
        centroformxpr_CRE = 300
    End Sub

    ''' <summary>
    ''' Switches the preview background between white and AliceBlue and redraws both checked sets
    ''' onto a fresh bitmap, unless the view is frozen.
    ''' </summary>
    Private Sub CheckBox10_CRE_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10_CRE.CheckedChanged
        'BRANCO
        Dim L, H As Integer

        PrintGerar_CRE = 0
        If Monta_CkBox8_CRE.Checked = True Then
            If CheckBox2_CRE.Checked = True Then
                centroformxpr_CRE = centroformxpr_CRE - ((ECReal / 2) * escformdes_CRE)
            End If
        End If

        'fim da movimentação###################################################################################################

        If Congel_CkBox6_CRE.Checked = False Then
            If CheckBox10_CRE.Checked = True Then
                ' The colour change only happens when the view is not frozen, so a frozen preview
                ' keeps its old background.
                PictureBox2_CRE.BackColor = Color.White
                PictureBox2_CRE.Refresh()
                If PrintGerar_CRE = 0 Then
                    L = PictureBox2_CRE.Width
                    H = PictureBox2_CRE.Height
                    PrintImagem_CRE = New System.Drawing.Bitmap(L, H)
                End If
                Variaveis_das_funções()

            Else
                PictureBox2_CRE.BackColor = Color.AliceBlue
                PictureBox2_CRE.Refresh()
                If PrintGerar_CRE = 0 Then
                    L = PictureBox2_CRE.Width
                    H = PictureBox2_CRE.Height
                    PrintImagem_CRE = New System.Drawing.Bitmap(L, H)
                End If
                Variaveis_das_funções()
            End If
        End If
        centroformxpr_CRE = 300

    End Sub

    Private Sub PrintIMG_CRE_Click(sender As Object, e As EventArgs) Handles PrintIMG_CRE.Click
        ' The timestamp is built from underscores only, with no slashes or colons, so the name is
        ' valid as a file name and each save within a different second gets its own file.
        nomeimagecre = nomecre + Now.ToString("_dd_MM_yyyy_HH_mm_ss") + ".png"
        Try
            ' The folder and name are joined without a separator, so caminhocre needs a trailing
            ' path separator for the file to land inside it; if no bitmap was ever created, the
            ' call fails and the catch shows the message.
            PrintImagem_CRE.Save(caminhocre + nomeimagecre, System.Drawing.Imaging.ImageFormat.Png)

        Catch ex As Exception
            Dim Result As Object = MessageBox.Show("Erro : " & ex.Message)

        End Try

    End Sub

    Private Sub Button5_CRE_Click(sender As Object, e As EventArgs) Handles Button5_CRE.Click

        ' Opens Windows Explorer on the same folder the images are saved to.
        Dim Result As Object = System.Diagnostics.Process.Start("Explorer.exe", caminhocre)

    End Sub
End Class
