''' <summary>
''' Shows a drawing of one or both gears from the last calculation in PictureBox2, lets the user
''' zoom and pan it, and can save it as a PNG. Every redraw follows the same path. The handler
''' optionally clears the picture and allocates a fresh PrintImagem bitmap, which happens only while
''' PrintGerar is 0. It then loads the shared G3 values from gear 1 and/or gear 2 and calls
''' Redesenha_preview_generico_a90 once per checked gear. The view is held in shared variables and
''' text boxes (escform/escformc, DXformc/DYformc, centroformxpr), which handlers change before
''' redrawing. With Congel_CkBox6 checked, Button3 draws over the current picture without clearing
''' it, and the pan, zoom and view handlers skip their redraw.
''' </summary>
Public Class Preview
    ''' <summary>
    ''' Draws the preview from scratch. The window title reports the mode, and the run stops with a
    ''' message if the source form's result field is still empty, because no gear values exist yet.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Ativando todas as estruturas de preview genérico
        If PrevInvoyn = 0 Then
            Me.Text = "Preview - Análise geométrica"
        Else
            ' PrevInvoyn = 0 gives the geometric-analysis title. Otherwise PrevInvoVao = 1 selects
            ' the gap-roughing title, and any other value selects the tooth-finishing title.
            If PrevInvoVao = 1 Then
                Me.Text = "Preview - Fresamento evolvente - Desbaste do Vão"
            Else
                Me.Text = "Preview - Fresamento evolvente - Acabamento do dente"
            End If
        End If

        ' When PrevSFCO is 2 the gear values come from the Sem_fim_e_Coroa form, so its Mfc field
        ' is the one tested. Any other value tests DE1c on Folha1.
        If PrevSFCO = 2 Then
            If Sem_fim_e_Coroa.Mfc.Text = "" Then
                MsgBox("É necessário executar um cálculo de engrenagem para usar esse módulo")
                Exit Sub
            End If

        Else
            If Folha1.DE1c.Text = "" Then
                MsgBox("É necessário executar um cálculo de engrenagem para usar esse módulo")
                Exit Sub
            End If

        End If

        ' With the freeze box clear, the picture is wiped and PrintGerar = 0 lets a new bitmap be
        ' allocated below. With it checked, PrintGerar = 1 keeps the old bitmap, and the new gears
        ' are drawn on top of what is already shown.
        If Congel_CkBox6.Checked = False Then
            ' Limpar a tela da análise
            PictureBox2.Refresh()

            PrintGerar = 0
        Else
            PrintGerar = 1
        End If
        ' Re-rounding the check fields before drawing; text that is not numeric is left as it
        ' is.
        If IsNumeric(DiaQQc1.Text) Then DiaQQc1.Text = FormatNumber(DiaQQc1.Text, casa)
        If IsNumeric(DiaQQc2.Text) Then DiaQQc2.Text = FormatNumber(DiaQQc2.Text, casa)
        If IsNumeric(FatorAjEscc.Text) Then FatorAjEscc.Text = FormatNumber(FatorAjEscc.Text, casa)
        ' The bitmap takes the PictureBox size at this moment, so later redraws with PrintGerar =
        ' 0 follow any resize. A width or height of 0 makes the Bitmap constructor raise an
        ' ArgumentException.
        If PrintGerar = 0 Then
            Dim larguraPrint As Integer
            Dim alturaPrint As Integer
            larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
            alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
            'Cria um bitmap com as dimensões da PictureBox
            PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
        End If
        ' The drawing routine takes no arguments, so the gear to draw is handed over through these
        ' shared G3 values, which are all set just before each call.
        If CheckBox1.Checked = True Then
            If PrevSFCO = 2 Then
                MG3 = Mn_sf
                ZG3 = Zc_sf
                DPG3 = DPc_sf
                DEG3 = DECO
                DIG3 = DICO
                DBG3 = DBcoroa
                SSoG3 = SSocoroa
                ' RPG3 is 0.2 times the module, the same value the other handlers get with Mn_sf /
                ' 5. For Mn_sf = 4 it is 0.8.
                RPG3 = Mn_sf * 0.2
                XG3 = Xcoroa
                ' RODAG3 = 1 tags this as the first gear, and contag3 starts again from 0 for each
                ' drawing of it.
                RODAG3 = 1
                contag3 = 0
                AHG3 = Beta_sf
                AHRADG3 = Betarad_sf
                ALFARADG3 = Alfarad_sf
                EVOAPFG3 = evoapfcoroa
                FE1G3 = Folga_coroa
            Else
                MG3 = Mn
                ZG3 = Z1
                DPG3 = DP1
                DEG3 = DE1
                DIG3 = DI1
                DBG3 = DB1
                SSoG3 = SSo1
                RPG3 = RP1
                XG3 = X1
                RODAG3 = 1
                contag3 = 0
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf
                FE1G3 = FE1
            End If
            PrintGerar = 1
            Redesenha_preview_generico_a90()

            ' The view buttons are enabled here, once a drawing has been made. Freezing and
            ' unfreezing toggle them again.
            Button1.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
        End If

        ' Gear 2 always comes from the second-gear values, even when PrevSFCO is 2. It sets RODAG3
        ' = 2 and leaves contag3 and FE1G3 as the gear-1 branch or earlier code left them. With
        ' both boxes checked, the two gears are drawn in turn onto the same picture.
        If CheckBox2.Checked = True Then
            MG3 = Mn
            ZG3 = Z2
            DPG3 = DP2
            DEG3 = DE2
            DIG3 = DI2
            DBG3 = DB2
            SSoG3 = SSo2
            RPG3 = RP2
            XG3 = X2
            RODAG3 = 2
            AHG3 = Beta
            AHRADG3 = Betarad
            ALFARADG3 = Alfarad
            EVOAPFG3 = evoapf

            PrintGerar = 1
            Redesenha_preview_generico_a90()
            Button1.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
        End If
        ' With PrevSFCO = 2, Button3 stays disabled after one drawing until one of the close
        ' handlers enables it again.
        If PrevSFCO = 2 Then
            Button3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecks the analysis options on Folha1, Invo and Sem_fim_e_Coroa and resets contag3 and
    ''' Button3. WinForms raises this event only for a close that FormClosing did not cancel, and
    ''' Preview_FormClosing below sets Cancel on every close.
    ''' </summary>
    Private Sub Preview_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Folha1.analisegeo.Checked = False
        contag3 = 0
        Button3.Enabled = True
        Invo.analisegeo.Checked = False
        Sem_fim_e_Coroa.analisegeoSF.Checked = False

    End Sub

    ''' <summary>
    ''' Seeds the check fields with the scale factor from Preferencias.TextBox3 and with DP1 and
    ''' DP2, each rounded to casa decimals by FormatNumber. Unlike Button3, these calls have no
    ''' IsNumeric guard, so a non-numeric preference text raises an error here.
    ''' </summary>
    Private Sub Preview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FatorAjEscc.Text = Preferencias.TextBox3.Text
        DiaQQc1.Text = DP1
        DiaQQc2.Text = DP2
        DiaQQc1.Text = FormatNumber(DiaQQc1.Text, casa)
        DiaQQc2.Text = FormatNumber(DiaQQc2.Text, casa)
        FatorAjEscc.Text = FormatNumber(FatorAjEscc.Text, casa)

        ' Applies the theme colours fundocolor and Textocolor to the form and to the listed
        ' controls. Controls not listed keep their designer colours.
        BackColor = fundocolor
        GroupBox1.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor
        GroupBox3.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        CheckBox1.ForeColor = Textocolor
        CheckBox2.ForeColor = Textocolor
        CheckBox7.ForeColor = Textocolor
        CheckBox3.ForeColor = Textocolor
        CheckBox4.ForeColor = Textocolor
        CheckBox5.ForeColor = Textocolor
        Congel_CkBox6.ForeColor = Textocolor
        CheckBox10.ForeColor = Textocolor
        CheckBox6.ForeColor = Textocolor
        Monta_CkBox8.ForeColor = Textocolor
        CheckBox9.ForeColor = Textocolor
        Evoinfinta6.ForeColor = Textocolor
        DiaQQck1.ForeColor = Textocolor
        DiaQQck2.ForeColor = Textocolor

    End Sub
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
    End Sub

    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox2.MouseEnter
        ' Mono sends the mouse wheel to the focused control only: the drawing takes the focus
        ' under the mouse, so that the wheel zooms it.
        PictureBox2.Focus()
    End Sub

    ''' <summary>
    ''' Stores the press point. MouseUp uses its difference to the release point as the pan
    ''' distance.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseDown
        mousexinic = e.X
        mouseyinic = e.Y
    End Sub
    ''' <summary>
    ''' Pans once on release rather than during the drag, so a drag costs a single redraw.
    ''' </summary>
    Private Sub PictureBox2_MouseUp(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseUp

        PrintGerar = 0

        ' Before the redraw, centroformxpr is shifted left by half of ECReal, or by half of DP1
        ' outside assembly view, scaled by escformdes. For ECReal = 100 and escformdes = 2 that is
        ' 300 − 100 / 2 × 2 = 200. It is set back to 300 at the end, so each handler starts from
        ' 300.
        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr - ECReal / 2 * escformdes
            End If
        Else
            centroformxpr = centroformxpr - DP1 / 2 * escformdes
        End If

        If Congel_CkBox6.Checked = False Then

            mousexfinal = e.X
            mouseyfinal = e.Y

            ' The pan base is read back from the text boxes, so a value typed there is kept and
            ' moved. For example, DXformc = 10 with a press at x 100 and a release at x 130 gives
            ' 40.
            panx = DXformc.Text
            pany = DYformc.Text

            DXformc.Text = panx + (mousexfinal - mousexinic)

            DYformc.Text = pany + (mouseyfinal - mouseyinic)
            ' Limpar a tela da análise
            PictureBox2.Refresh()

            ' Every view-change handler sets primeiraimg to 2 before redrawing. Button3 leaves it
            ' as it is.
            primeiraimg = 2
            If PrintGerar = 0 Then
                Dim larguraPrint As Integer
                Dim alturaPrint As Integer
                larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                'Cria um bitmap com as dimensões da PictureBox
                PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
            End If
            ' Redraws the gears that are checked at release time, loading them the same way
            ' Button3 does.
            If CheckBox1.Checked = True Then
                If PrevSFCO = 2 Then
                    MG3 = Mn_sf
                    ZG3 = Zc_sf
                    DPG3 = DPc_sf
                    DEG3 = DECO
                    DIG3 = DICO
                    DBG3 = DBcoroa
                    SSoG3 = SSocoroa
                    RPG3 = Mn_sf / 5
                    XG3 = Xcoroa
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta_sf
                    AHRADG3 = Betarad_sf
                    ALFARADG3 = Alfarad_sf
                    EVOAPFG3 = evoapfcoroa
                    FE1G3 = Folga_coroa
                Else
                    MG3 = Mn
                    ZG3 = Z1
                    DPG3 = DP1
                    DEG3 = DE1
                    DIG3 = DI1
                    DBG3 = DB1
                    SSoG3 = SSo1
                    RPG3 = RP1
                    XG3 = X1
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    FE1G3 = FE1
                End If
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

            If CheckBox2.Checked = True Then
                MG3 = Mn
                ZG3 = Z2
                DPG3 = DP2
                DEG3 = DE2
                DIG3 = DI2
                DBG3 = DB2
                SSoG3 = SSo2
                RPG3 = RP2
                XG3 = X2
                RODAG3 = 2
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

        End If

        ' Restores the base centre, so the shift made above applies only to this redraw.
        centroformxpr = 300

    End Sub

    ''' <summary>
    ''' Zooms in fixed steps: 0.5 while escform is above 1 (or above 0.9 going up), and 0.1 below
    ''' that. It then redraws at the current pan.
    ''' </summary>
    Private Sub PictureBox2_MouseWheel(sender As Object, e As MouseEventArgs) Handles PictureBox2.MouseWheel

        PrintGerar = 0

        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr - ECReal / 2 * escformdes
            End If
        End If

        If Congel_CkBox6.Checked = False Then
            ' Forward rotation lowers escform: 2 → 1.5 → 1 → 0.9 → … → 0.1, where the floor holds
            ' it. Backward rotation raises it: 0.1 → 0.2 … → 0.9 → 1 → 1.5, because 0.9 itself
            ' still takes the small step.
            If e.Delta > 0 Then
                'this is called when the wheel rotates forward
                If escform > 1 Then
                    escform -= 0.5
                Else
                    escform -= 0.1
                    If escform < 0.1 Then escform = 0.1
                End If
                ' escformc only displays the value. Its TextChanged handler does not redraw, so
                ' the redraw below is the only one.
                escformc.Text = escform
            Else
                ' this is called when the wheel rotates backwords
                If escform > 0.9 Then
                    escform += 0.5
                Else
                    escform += 0.1
                End If
                escformc.Text = escform

            End If

            ' Limpar a tela da análise
            PictureBox2.Refresh()

            primeiraimg = 2
            If PrintGerar = 0 Then
                Dim larguraPrint As Integer
                Dim alturaPrint As Integer
                larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                'Cria um bitmap com as dimensões da PictureBox
                PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
            End If
            If CheckBox1.Checked = True Then
                If PrevSFCO = 2 Then
                    MG3 = Mn_sf
                    ZG3 = Zc_sf
                    DPG3 = DPc_sf
                    DEG3 = DECO
                    DIG3 = DICO
                    DBG3 = DBcoroa
                    SSoG3 = SSocoroa
                    RPG3 = Mn_sf / 5
                    XG3 = Xcoroa
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta_sf
                    AHRADG3 = Betarad_sf
                    ALFARADG3 = Alfarad_sf
                    EVOAPFG3 = evoapfcoroa
                    FE1G3 = Folga_coroa
                Else
                    MG3 = Mn
                    ZG3 = Z1
                    DPG3 = DP1
                    DEG3 = DE1
                    DIG3 = DI1
                    DBG3 = DB1
                    SSoG3 = SSo1
                    RPG3 = RP1
                    XG3 = X1
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    FE1G3 = FE1
                End If
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

            If CheckBox2.Checked = True Then
                MG3 = Mn
                ZG3 = Z2
                DPG3 = DP2
                DEG3 = DE2
                DIG3 = DI2
                DBG3 = DB2
                SSoG3 = SSo2
                RPG3 = RP2
                XG3 = X2
                RODAG3 = 2
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If
        End If

        centroformxpr = 300


    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged

    End Sub

    ''' <summary>
    ''' Resets the view: scale text 1, vertical offset 0, and horizontal offset −(DP1 − DP2) / 4 ×
    ''' escformdes. For DP1 = 60, DP2 = 40 and escformdes = 2 this gives DiffPyn = 5 and DXformc =
    ''' −10. Only the text box shows 1; the escform variable is not assigned here.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        PrintGerar = 0

        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr - ECReal / 2 * escformdes
            End If
        End If
        If Congel_CkBox6.Checked = False Then
            escformc.Text = 1
            Dim DiffPyn As Single
            DiffPyn = (DP1 - DP2) / 4

            DXformc.Text = -DiffPyn * escformdes
            DYformc.Text = 0 * escformdes
            ' Limpar a tela da análise
            PictureBox2.Refresh()

            primeiraimg = 2
            If PrintGerar = 0 Then
                Dim larguraPrint As Integer
                Dim alturaPrint As Integer
                larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                'Cria um bitmap com as dimensões da PictureBox
                PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
            End If
            If CheckBox1.Checked = True Then
                If PrevSFCO = 2 Then
                    MG3 = Mn_sf
                    ZG3 = Zc_sf
                    DPG3 = DPc_sf
                    DEG3 = DECO
                    DIG3 = DICO
                    DBG3 = DBcoroa
                    SSoG3 = SSocoroa
                    RPG3 = Mn_sf / 5
                    XG3 = Xcoroa
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta_sf
                    AHRADG3 = Betarad_sf
                    ALFARADG3 = Alfarad_sf
                    EVOAPFG3 = evoapfcoroa
                    FE1G3 = Folga_coroa
                Else
                    MG3 = Mn
                    ZG3 = Z1
                    DPG3 = DP1
                    DEG3 = DE1
                    DIG3 = DI1
                    DBG3 = DB1
                    SSoG3 = SSo1
                    RPG3 = RP1
                    XG3 = X1
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    FE1G3 = FE1
                End If
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

            If CheckBox2.Checked = True Then
                MG3 = Mn
                ZG3 = Z2
                DPG3 = DP2
                DEG3 = DE2
                DIG3 = DI2
                DBG3 = DB2
                SSoG3 = SSo2
                RPG3 = RP2
                XG3 = X2
                RODAG3 = 2
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf

                PrintGerar = 1

                Redesenha_preview_generico_a90()
            End If

        End If
        centroformxpr = 300

    End Sub

    ''' <summary>
    ''' Centres the pair like Button2 but keeps the current scale.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        PrintGerar = 0

        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr - ECReal / 2 * escformdes
            End If
        Else
            ' Outside assembly view, the shift uses DPG3, the diameter of whichever gear was
            ' loaded last, where MouseUp uses DP1.
            centroformxpr = centroformxpr - DPG3 / 2 * escformdes
        End If

        If Congel_CkBox6.Checked = False Then

            Dim DiffPyn As Single
            DiffPyn = (DP1 - DP2) / 4
            ' When Internayes is 2 the offset is DP1 / 2 − ECReal / 2. For DP1 = 100 and ECReal =
            ' 30 that is 35, so DXformc becomes −35 × escformdes.
            If Internayes = 2 Then
                DiffPyn = (DP1 / 2) - ECReal / 2
            Else
                DiffPyn = (DP1 - DP2) / 4
            End If

            DXformc.Text = -DiffPyn * escformdes
            DYformc.Text = 0 * escformdes
            ' Limpar a tela da análise
            PictureBox2.Refresh()

            primeiraimg = 2
            ' Handlers reached from zoom and pan set PrintGerar to 0 at their start, so with the
            ' freeze box clear they all replace the bitmap here.
            If PrintGerar = 0 Then 'Não gerar a imagem se for zoom
                Dim larguraPrint As Integer
                Dim alturaPrint As Integer
                larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                'Cria um bitmap com as dimensões da PictureBox
                PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
            End If
            If CheckBox1.Checked = True Then
                If PrevSFCO = 2 Then
                    MG3 = Mn_sf
                    ZG3 = Zc_sf
                    DPG3 = DPc_sf
                    DEG3 = DECO
                    DIG3 = DICO
                    DBG3 = DBcoroa
                    SSoG3 = SSocoroa
                    RPG3 = Mn_sf / 5
                    XG3 = Xcoroa
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta_sf
                    AHRADG3 = Betarad_sf
                    ALFARADG3 = Alfarad_sf
                    EVOAPFG3 = evoapfcoroa
                    FE1G3 = Folga_coroa
                Else
                    MG3 = Mn
                    ZG3 = Z1
                    DPG3 = DP1
                    DEG3 = DE1
                    DIG3 = DI1
                    DBG3 = DB1
                    SSoG3 = SSo1
                    RPG3 = RP1
                    XG3 = X1
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    FE1G3 = FE1
                End If
                PrintGerar = 1
                Redesenha_preview_generico_a90()


            End If

            If CheckBox2.Checked = True Then
                MG3 = Mn
                ZG3 = Z2
                DPG3 = DP2
                DEG3 = DE2
                DIG3 = DI2
                DBG3 = DB2
                SSoG3 = SSo2
                RPG3 = RP2
                XG3 = X2
                RODAG3 = 2
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf

                PrintGerar = 1
                Redesenha_preview_generico_a90()


            End If
        End If
        centroformxpr = 300

    End Sub

    ''' <summary>
    ''' Switches the drawing background between white and AliceBlue, then redraws. The two branches
    ''' differ only in the colour. While frozen, neither the colour nor the drawing changes.
    ''' </summary>
    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
        PrintGerar = 0
        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr - ECReal / 2 * escformdes
            End If
        End If
        If Congel_CkBox6.Checked = False Then

            If CheckBox10.Checked = True Then
                PictureBox2.BackColor = Color.White
                PictureBox2.Refresh()
                If PrintGerar = 0 Then
                    Dim larguraPrint As Integer
                    Dim alturaPrint As Integer
                    larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                    alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                    'Cria um bitmap com as dimensões da PictureBox
                    PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
                End If
                If CheckBox1.Checked = True Then
                    If PrevSFCO = 2 Then
                        MG3 = Mn_sf
                        ZG3 = Zc_sf
                        DPG3 = DPc_sf
                        DEG3 = DECO
                        DIG3 = DICO
                        DBG3 = DBcoroa
                        SSoG3 = SSocoroa
                        RPG3 = Mn_sf / 5
                        XG3 = Xcoroa
                        RODAG3 = 1
                        contag3 = 0
                        AHG3 = Beta_sf
                        AHRADG3 = Betarad_sf
                        ALFARADG3 = Alfarad_sf
                        EVOAPFG3 = evoapfcoroa
                        FE1G3 = Folga_coroa
                    Else
                        MG3 = Mn
                        ZG3 = Z1
                        DPG3 = DP1
                        DEG3 = DE1
                        DIG3 = DI1
                        DBG3 = DB1
                        SSoG3 = SSo1
                        RPG3 = RP1
                        XG3 = X1
                        RODAG3 = 1
                        contag3 = 0
                        AHG3 = Beta
                        AHRADG3 = Betarad
                        ALFARADG3 = Alfarad
                        EVOAPFG3 = evoapf
                        FE1G3 = FE1
                    End If
                    PrintGerar = 1
                    Redesenha_preview_generico_a90()
                End If

                If CheckBox2.Checked = True Then
                    MG3 = Mn
                    ZG3 = Z2
                    DPG3 = DP2
                    DEG3 = DE2
                    DIG3 = DI2
                    DBG3 = DB2
                    SSoG3 = SSo2
                    RPG3 = RP2
                    XG3 = X2
                    RODAG3 = 2
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    PrintGerar = 1

                    Redesenha_preview_generico_a90()
                End If
            Else
                PictureBox2.BackColor = Color.AliceBlue
                PictureBox2.Refresh()
                If PrintGerar = 0 Then
                    Dim larguraPrint As Integer
                    Dim alturaPrint As Integer
                    larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                    alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                    'Cria um bitmap com as dimensões da PictureBox
                    PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
                End If
                If CheckBox1.Checked = True Then
                    If PrevSFCO = 2 Then
                        MG3 = Mn_sf
                        ZG3 = Zc_sf
                        DPG3 = DPc_sf
                        DEG3 = DECO
                        DIG3 = DICO
                        DBG3 = DBcoroa
                        SSoG3 = SSocoroa
                        RPG3 = Mn_sf / 5
                        XG3 = Xcoroa
                        RODAG3 = 1
                        contag3 = 0
                        AHG3 = Beta_sf
                        AHRADG3 = Betarad_sf
                        ALFARADG3 = Alfarad_sf
                        EVOAPFG3 = evoapfcoroa
                        FE1G3 = Folga_coroa
                    Else
                        MG3 = Mn
                        ZG3 = Z1
                        DPG3 = DP1
                        DEG3 = DE1
                        DIG3 = DI1
                        DBG3 = DB1
                        SSoG3 = SSo1
                        RPG3 = RP1
                        XG3 = X1
                        RODAG3 = 1
                        contag3 = 0
                        AHG3 = Beta
                        AHRADG3 = Betarad
                        ALFARADG3 = Alfarad
                        EVOAPFG3 = evoapf
                        FE1G3 = FE1
                    End If
                    PrintGerar = 1
                    Redesenha_preview_generico_a90()
                End If

                If CheckBox2.Checked = True Then
                    MG3 = Mn
                    ZG3 = Z2
                    DPG3 = DP2
                    DEG3 = DE2
                    DIG3 = DI2
                    DBG3 = DB2
                    SSoG3 = SSo2
                    RPG3 = RP2
                    XG3 = X2
                    RODAG3 = 2
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    PrintGerar = 1
                    Redesenha_preview_generico_a90()
                End If
            End If
        End If
        centroformxpr = 300

    End Sub

    ''' <summary>
    ''' Fits the zoom to gear 1 and centres the pair. Fatorinter is the same offset that Button1
    ''' computes.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        PrintGerar = 0


        If Monta_CkBox8.Checked = True Then
            If CheckBox2.Checked = True Then
                centroformxpr = centroformxpr
            End If
        End If
        If Congel_CkBox6.Checked = False Then

            Dim Fatorinter As Single
            If Internayes = 2 Then
                Fatorinter = DP1 / 2 - ECReal / 2
            Else
                Fatorinter = (DP1 - DP2) / 4
            End If

            ' Limpar a tela da análise
            PictureBox2.Refresh()

            primeiraimg = 2
            If PrintGerar = 0 Then
                Dim larguraPrint As Integer
                Dim alturaPrint As Integer
                larguraPrint = Convert.ToInt32(PictureBox2.Width) 'Adquire a largura da picturebox
                alturaPrint = Convert.ToInt32(PictureBox2.Height) 'Adquire a altura da picturebox
                'Cria um bitmap com as dimensões da PictureBox
                PrintImagem = New Bitmap(larguraPrint, alturaPrint) 'Dimensiona o bitmap
            End If
            If CheckBox1.Checked = True Then
                If PrevSFCO = 2 Then
                    MG3 = Mn_sf
                    ZG3 = Zc_sf
                    DPG3 = DPc_sf
                    DEG3 = DECO
                    DIG3 = DICO
                    DBG3 = DBcoroa
                    SSoG3 = SSocoroa
                    RPG3 = Mn_sf / 5
                    XG3 = Xcoroa
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta_sf
                    AHRADG3 = Betarad_sf
                    ALFARADG3 = Alfarad_sf
                    EVOAPFG3 = evoapfcoroa
                    FE1G3 = Folga_coroa
                Else
                    MG3 = Mn
                    ZG3 = Z1
                    DPG3 = DP1
                    DEG3 = DE1
                    DIG3 = DI1
                    DBG3 = DB1
                    SSoG3 = SSo1
                    RPG3 = RP1
                    XG3 = X1
                    RODAG3 = 1
                    contag3 = 0
                    AHG3 = Beta
                    AHRADG3 = Betarad
                    ALFARADG3 = Alfarad
                    EVOAPFG3 = evoapf
                    FE1G3 = FE1
                End If

                Dim ResultSEMxx As Single
                ' Int truncates the zoom to a whole number. For example, SSoG3 = 3.14 and
                ' FatorAjEsc = 3.837 give 100 / 12.048 = 8.3, so the scale is 8. A product above
                ' 100 keeps the fractional scale.
                ResultSEMxx = Int(100 / (SSoG3 * FatorAjEsc))
                If ResultSEMxx = 0 Then ResultSEMxx = 100 / (SSoG3 * FatorAjEsc)
                ' escform is refitted only when gear 1 is checked. With gear 1 unchecked, the
                ' gear-2 draw below keeps the previous scale and offset.
                escform = ResultSEMxx
                escformc.Text = escform
                ' Unlike Button1, the offset here is scaled by escform × FatorAjEsc instead of
                ' escformdes. For Fatorinter = 5, escform = 8 and FatorAjEsc = 3.837 it is
                ' −153.48.
                DXformc.Text = -Fatorinter * escform * FatorAjEsc
                DYformc.Text = 0 * escform


                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

            If CheckBox2.Checked = True Then
                MG3 = Mn
                ZG3 = Z2
                DPG3 = DP2
                DEG3 = DE2
                DIG3 = DI2
                DBG3 = DB2
                SSoG3 = SSo2
                RPG3 = RP2
                XG3 = X2
                RODAG3 = 2
                AHG3 = Beta
                AHRADG3 = Betarad
                ALFARADG3 = Alfarad
                EVOAPFG3 = evoapf
                PrintGerar = 1
                Redesenha_preview_generico_a90()
            End If

        End If
        centroformxpr = 300

    End Sub


    ''' <summary>
    ''' Showing the second gear also shows its diameter check and turns on assembly view; hiding it
    ''' turns both off. Setting Monta_CkBox8 raises that box's CheckedChanged, which shows or hides
    ''' Button4.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        If CheckBox2.Checked = False Then
            DiaQQck2.Enabled = False
            DiaQQck2.Visible = False
            DiaQQc2.Visible = False
            Monta_CkBox8.Checked = False
        Else
            DiaQQck2.Enabled = True
            DiaQQck2.Visible = True
            DiaQQc2.Visible = True
            Monta_CkBox8.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Button4 fits the zoom for the assembled pair, so it is visible only while assembly view is
    ''' on.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles Monta_CkBox8.CheckedChanged
        If Monta_CkBox8.Checked = False Then
            Button4.Visible = False

        Else
            Button4.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Freezing disables the view buttons and the scale and offset fields, matching the handlers
    ''' that skip pan, zoom and reset while Congel_CkBox6 is checked. Unfreezing enables Button1,
    ''' Button2 and Button4 even before any drawing exists.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles Congel_CkBox6.CheckedChanged
        If Congel_CkBox6.Checked = True Then
            Button1.Enabled = False
            Button2.Enabled = False
            Button4.Enabled = False
            escformc.Enabled = False
            DXformc.Enabled = False
            DYformc.Enabled = False
            FatorAjEscc.Enabled = False

        Else
            Button1.Enabled = True
            Button2.Enabled = True
            Button4.Enabled = True
            escformc.Enabled = True
            DXformc.Enabled = True
            DYformc.Enabled = True
            FatorAjEscc.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Cancels the close and hides the form instead, so the same instance and its field values are
    ''' reused next time. It sets both gear boxes and assembly view back to checked, which through
    ''' their handlers makes the second-gear fields and Button4 visible again.
    ''' </summary>
    Private Sub Preview_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        e.Cancel = True

        CheckBox1.Checked = True
        CheckBox2.Checked = True
        CheckBox2.Visible = True
        Monta_CkBox8.Checked = True
        Monta_CkBox8.Visible = True
        Button3.Enabled = True
        Me.Visible = False
        Folha1.analisegeo.Checked = False
        Invo.analisegeo.Checked = False
        Sem_fim_e_Coroa.analisegeoSF.Checked = False

    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged

    End Sub

    Private Sub DiaQQc_TextChanged(sender As Object, e As EventArgs) Handles DiaQQc1.TextChanged
    End Sub

    ''' <summary>
    ''' Lets through only digits, backspace and the decimal separator chosen by pontodecimal. With
    ''' pontodecimal = 1 a comma passes and a period is blocked; with any other value a period
    ''' passes and a comma is blocked. Backspace passes either way, because one of the two tests
    ''' always exits early.
    ''' </summary>
    Private Sub DiaQQc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DiaQQc1.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FatorAjEscc_TextChanged(sender As Object, e As EventArgs) Handles FatorAjEscc.TextChanged

    End Sub

    ''' <summary>
    ''' Applies the same key filter as DiaQQc_KeyPress to the scale-factor field.
    ''' </summary>
    Private Sub FatorAjEscc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FatorAjEscc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub DXformc_TextChanged(sender As Object, e As EventArgs) Handles DXformc.TextChanged

    End Sub

    Private Sub DiaQQck1_CheckedChanged(sender As Object, e As EventArgs) Handles DiaQQck1.CheckedChanged

    End Sub

    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged

    End Sub

    ''' <summary>
    ''' Saves the current PrintImagem, which is replaced only when a handler runs with PrintGerar =
    ''' 0.
    ''' </summary>
    Private Sub PrintIMG_Click(sender As Object, e As EventArgs) Handles PrintIMG.Click

        ' The name is nomearq followed by day, month, year, hour, minute and second. Two saves
        ' within the same second get the same name, and the second save overwrites the first.
        nomeimage = nomearq & Now.ToString("_dd_MM_yyyy_HH_mm_ss") & ".png"

        ' caminho is joined directly to the name, so it must end with a path separator. If
        ' PrintImagem was never created, or the path can't be written, the error is caught and its
        ' message shown.
        Try
            ' The bmp is saved to the specified location.
            PrintImagem.Save(caminho & nomeimage, System.Drawing.Imaging.ImageFormat.Png)
        Catch ex As Exception
            ' If the bmp generates an error the ex object will store it.
            MessageBox.Show("Erro : " & ex.Message)
        End Try


    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Opens the folder caminho in Explorer.exe so the saved images can be found.
        Process.Start("Explorer.exe", caminho)
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Preview_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
    End Sub

    Private Sub escformc_TextChanged(sender As Object, e As EventArgs) Handles escformc.TextChanged
        ' Redesenha_preview_generico - não usar aqui, só na mousescroll em cima da picturebox2
    End Sub

    ''' <summary>
    ''' Applies the same key filter as DiaQQc_KeyPress to the scale field.
    ''' </summary>
    Private Sub escformc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles escformc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
End Class
