' Handles the menu, input and display events of the cylindrical-gear calculation form Folha1. Menu
' items open companion forms, key filters restrict numeric boxes to digits plus the decimal
' separator chosen by pontodecimal, and double-clicking a value box appends that value, with a
' label, to a shared log while logging is on. State lives in shared variables such as logonoff,
' logrd, Internayes, casa and the muda flags. Opening a model copies the loaded values into the
' boxes, recomputes and validates, with primecalc held at 0 until that finishes. Edits that affect
' the overlap result turn Grecobrc red, and the internal/external toggle swaps the AD1c and FPDc
' contents.
Imports System
Imports System.Drawing.Image
Imports System.Security
Imports System.Math
Imports System.Drawing.Printing
Imports System.Windows.Forms.DialogResult
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Partial Public Class Folha1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Menu handlers of this kind only make a companion form visible; no values are passed to it
    ''' here.
    ''' </summary>
    Private Sub EvolventeDeUmÂnguloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvolventeDeUmÂnguloToolStripMenuItem.Click
        EvolventeANG.Visible = True

    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Relacao_trans_1.Visible = True
    End Sub

    Private Sub NúmeroDeDentesPelaRelaçãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NúmeroDeDentesPelaRelaçãoToolStripMenuItem.Click
        Dentes_pela_relacao_1.Visible = True
    End Sub

    ''' <summary>
    ''' Logs the first shifted pitch diameter when logging is on.
    ''' </summary>
    Private Sub DPdeslo1c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DPdeslo1c.DoubleClick
        ' LOGinicio's handler sets logonoff to 1 when checked and 0 when unchecked, so with
        ' logging off a double-click does nothing.
        If logonoff = 1 Then
            ' logrd holds the whole log. Each entry is a label, the box's current text and a
            ' newline, e.g. "Diâmetro Primitivo deslocado 1 = 52.4" followed by a line break.
            logrd = logrd + "Diâmetro Primitivo deslocado 1 = " + DPdeslo1c.Text + System.Environment.NewLine
            ' The full accumulated text replaces the log box contents, so LOGRDC always mirrors
            ' logrd rather than being appended to separately.
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Moving the caret to the end before ScrollToCaret keeps the newest entry in view;
            ' Refresh repaints the box at once.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same logging sequence as DPdeslo1c, for the second gear.
    ''' </summary>
    Private Sub DPdeslo2c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DPdeslo2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Diâmetro Primitivo deslocado 2 = " + DPdeslo2c.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Any change of PerfGer, checking or unchecking, shows Button5 in red; opening a model sets it
    ''' back to black.
    ''' </summary>
    Private Sub PerfGer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PerfGer.CheckedChanged
        Button5.ForeColor = Color.Red
        Button5.Visible = True
    End Sub

    ''' <summary>
    ''' Shows or hides every second-gear box, plus ECc, as one group, and keeps Preview.CheckBox2
    ''' visible and checked in step with Roda2sim.
    ''' </summary>
    Private Sub Roda2sim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Roda2sim.CheckedChanged
        If Not Roda2sim.Checked Then
            Me.DE2c.Visible = False
            Me.DP2c.Visible = False
            Me.DI2c.Visible = False
            Me.SSo2c.Visible = False
            Me.SSe2c.Visible = False
            Me.DB2c.Visible = False
            Me.RP2c.Visible = False
            Me.Dpino2c.Visible = False
            Me.MM2c.Visible = False
            Me.NZ2c.Visible = False
            Me.W2c.Visible = False
            Me.X2c.Visible = False
            Me.DPdeslo2c.Visible = False
            Me.Z2c.Visible = False
            Me.Diainich2c.Visible = False
            Me.chang2c.Visible = False
            Me.ECc.Visible = False
            ' Unchecking here also clears the preview's second-gear option, so it is not left
            ' checked while hidden.
            Preview.CheckBox2.Visible = False
            Preview.CheckBox2.Checked = False
        Else
            Me.DE2c.Visible = True
            Me.DP2c.Visible = True
            Me.DI2c.Visible = True
            Me.SSo2c.Visible = True
            Me.SSe2c.Visible = True
            Me.DB2c.Visible = True
            Me.RP2c.Visible = True
            Me.Dpino2c.Visible = True
            Me.MM2c.Visible = True
            Me.NZ2c.Visible = True
            Me.W2c.Visible = True
            Me.X2c.Visible = True
            Me.DPdeslo2c.Visible = True
            Me.Z2c.Visible = True
            Me.Diainich2c.Visible = True
            Me.chang2c.Visible = True
            Me.ECc.Visible = True
            Preview.CheckBox2.Visible = True
            Preview.CheckBox2.Checked = True
        End If
    End Sub

    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load

    End Sub

    ''' <summary>
    ''' Logs the chamfer start diameter of gear 1, using the same append-and-scroll sequence as the
    ''' other log handlers.
    ''' </summary>
    Private Sub Diainich1c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diainich1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Diâmetro de início do chanfro 1 = " + Diainich1c.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Handles Diainich1c: any edit sets MudaCh1 to 1 and turns Grecobrc red, the same marking used
    ''' by Diainich2c and CompEngc.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diainich1c.TextChanged
        MudaCh1 = 1
        Grecobrc.ForeColor = Color.Red
    End Sub

    Private Sub Diainich2c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diainich2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Diâmetro de início do chanfro 2 = " + Diainich2c.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Gear 2 counterpart: flags MudaCh2 and marks Grecobrc red.
    ''' </summary>
    Private Sub Diainich2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diainich2c.TextChanged
        MudaCh2 = 1
        Grecobrc.ForeColor = Color.Red
    End Sub

    Private Sub chang1c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chang1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Ângulo do chanfro 1 = " + chang1c.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub chang1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chang1c.TextChanged

    End Sub

    Private Sub chang2c_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chang2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Ângulo do chanfro 2 = " + chang2c.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub chang2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chang2c.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the worm and wheel form.
    ''' </summary>
    Private Sub CálculoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CálculoToolStripMenuItem.Click
        Sem_fim_e_Coroa.Visible = True
    End Sub

    ''' <summary>
    ''' The PrintDialog is bound to PrintDocument1, so the printer and page choices made in it apply
    ''' to that document's printer settings.
    ''' </summary>
    Private Sub ConfigurarImpressãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarImpressãoToolStripMenuItem.Click
        Dim pdiag As New PrintDialog
        pdiag.Document = PrintDocument1
        ' The dialog result is not inspected; nothing else happens after the dialog closes.
        pdiag.ShowDialog()

    End Sub

    ''' <summary>
    ''' The preview title is set on every change, whether the box is being checked or unchecked.
    ''' </summary>
    Private Sub analisegeo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analisegeo.CheckedChanged
        Preview.Text = "Preview - Análise geométrica"
        If analisegeo.Checked = True Then
            Preview.Visible = True
            ' Both branches uncheck the analysis options on Sem_fim_e_Coroa and Invo, so those are
            ' cleared whichever way this box moves.
            Sem_fim_e_Coroa.analisegeoSF.Checked = False
            Invo.analisegeo.Checked = False
        Else
            Preview.Visible = False
            Sem_fim_e_Coroa.analisegeoSF.Checked = False
            Invo.analisegeo.Checked = False

        End If
        ' PrevInvoyn is reset to 0 on every change of this box.
        PrevInvoyn = 0
    End Sub

    ''' <summary>
    ''' Enables the cutting-time form before showing it.
    ''' </summary>
    Private Sub CálculoTempoDeCorteComCaracolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CálculoTempoDeCorteComCaracolToolStripMenuItem.Click
        Tempo_Caracol.Enabled = True
        Tempo_Caracol.Show()
    End Sub

    ''' <summary>
    ''' Prepara_impressão_1 runs first, and only then does PrintDocument1.Print start the print job.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripMenuItem1.Click
        Prepara_impressão_1()
        PrintDocument1.Print()

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Filter for the pin diameter: 46 is '.', 44 is ',' and 8 is backspace. A key that exits early
    ''' is accepted; any other key is accepted only if it is a digit.
    ''' </summary>
    Private Sub Dpino1c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dpino1c.KeyPress
        ' A period or backspace passes when pontodecimal is not 1.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        ' A comma or backspace passes when pontodecimal is 1, so backspace passes in either mode.
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        ' Everything else that is not a digit is swallowed. E.g. with pontodecimal = 1, '.' falls
        ' through to here and is rejected, while ',' is accepted.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same separator and digit filter as Dpino1c_KeyPress.
    ''' </summary>
    Private Sub Dpino2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dpino2c.KeyPress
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

    ''' <summary>
    ''' Tooth-count boxes accept only digits and backspace; no decimal separator is allowed.
    ''' </summary>
    Private Sub NZ1c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NZ1c.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub NZ1c_RegionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NZ1c.RegionChanged

    End Sub

    ''' <summary>
    ''' Same digits-and-backspace filter as NZ1c.
    ''' </summary>
    Private Sub NZ2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NZ2c.KeyPress
        If Asc(e.KeyChar) = 8 Then
        Else
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same separator and digit filter as Dpino1c_KeyPress.
    ''' </summary>
    Private Sub FPD2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles FPD2c.KeyPress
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

    ''' <summary>
    ''' Handles LOGinicio: shows or hides the log form and sets logonoff, which gates every
    ''' double-click logging handler.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LOGinicio.CheckedChanged
        If LOGinicio.Checked Then
            LOGONOFFFORM.Visible = True
            logonoff = 1
            ' Mirrors the state onto the worm and wheel form's logging checkbox.
            Sem_fim_e_Coroa.LOGinicioSF.Checked = True
        Else
            LOGONOFFFORM.Visible = False
            logonoff = 0
            Sem_fim_e_Coroa.LOGinicioSF.Checked = False

        End If

    End Sub

    ''' <summary>
    ''' Loads a model file, fills the inputs, applies the gear-2 and internal/external settings,
    ''' recomputes the diameters and validates.
    ''' </summary>
    Private Sub AbrirModeloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirModeloToolStripMenuItem.Click
        ' primecalc is 0 during the load and becomes 1 only after valida on a confirmed dialog; if
        ' the dialog is cancelled it stays 0.
        primecalc = 0
        ' The dialog starts in caminhomodelo, which is reset below from the chosen file, so the
        ' next open starts in that folder.
        OpenFileDialog1.InitialDirectory = caminhomodelo
        If (OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim nomedoarq As String
            nomedoarq = OpenFileDialog1.FileName

            ' Achacaminho and Achanome split the chosen path; the name part goes into the window
            ' title.
            caminhomodelo = Achacaminho(nomedoarq)
            nomearq = Achanome(nomedoarq)
            Me.Text = "Roda dentada - " + nomearq
            ' The box assignments that follow take Mn, Z1, Z2 and the rest as they stand after
            ' Ler_arquivo_Modelo.
            Ler_arquivo_Modelo()
            MNc.Text = Mn
            Z1c.Text = Z1
            Z2c.Text = Z2
            Alfac.Text = Alfa
            Betac.Text = Beta
            ECc.Text = Ec
            X1c.Text = X1
            X2c.Text = X2
            FPDc.Text = FPD
            FE1c.Text = FE1
            FE2c.Text = FE2
            AD1c.Text = AD1
            AD2c.Text = AD2
            FRPc.Text = FRP
            casac.Text = casa
            FPD2c.Text = FPD2
            Dpino1c.Text = Dpino1
            Dpino2c.Text = Dpino2
            NZ1c.Text = NZ1
            NZ2c.Text = NZ2
            Me.DivFc.Text = DivF
            CompEngc.Text = CompEng
            ' Only module, tooth counts, angles, center distance and shifts are reformatted, to
            ' casa decimal places with digit grouping off (the last TriState.False); e.g. casa = 3
            ' turns 2 into 2.000 with a period decimal separator.
            MNc.Text = FormatNumber(MNc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Z1c.Text = FormatNumber(Z1c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Z2c.Text = FormatNumber(Z2c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

            Alfac.Text = FormatNumber(Alfac.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            Betac.Text = FormatNumber(Betac.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            ECc.Text = FormatNumber(ECc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

            X1c.Text = FormatNumber(X1c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            X2c.Text = FormatNumber(X2c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' Sets the change flags for tooth counts, pin sizes and outer and inner diameters of
            ' both gears to 1.
            mudanz1 = 1
            mudanz2 = 1
            mudapino1 = 1
            mudapino2 = 1
            mudaDE1 = 1
            mudaDE2 = 1
            mudaDI1 = 1
            mudaDI2 = 1
            ' reserva2 = 1 turns on the second gear. Changing Roda2sim fires its handler, which
            ' shows or hides the gear-2 boxes.
            If reserva2 = 1 Then
                Roda2sim.Checked = True
            Else
                Roda2sim.Checked = False
            End If
            ' Z2 = 0 overrides the stored flag and leaves the second gear off even when reserva2
            ' is 1.
            If Z2 = 0 Then
                Roda2sim.Checked = False
            End If
            ' Both branches swap the AD1c and FPDc texts, so AD1c ends up showing the loaded FPD
            ' value and FPDc the AD1 value, whichever mode was stored.
            If Internayes = 2 Then
                ButtonR1EI.Text = "Interna"
                Internayes = 2
                ad1temp = CDbl(AD1c.Text)
                fpdtemp = CDbl(FPDc.Text)
                AD1c.Text = fpdtemp
                FPDc.Text = ad1temp
                Diainich1c.Visible = False
                chang1c.Visible = False
                RP1c.Visible = False
                NZ1c.Visible = False
                W1c.Visible = False
                titulo.Text = "Cálculo de engrenagens cilíndricas - Interna x Externa"
            Else
                ButtonR1EI.Text = "Externa"
                Internayes = 1
                ad1temp = CDbl(AD1c.Text)
                fpdtemp = CDbl(FPDc.Text)
                AD1c.Text = fpdtemp
                FPDc.Text = ad1temp
                Diainich1c.Visible = True
                chang1c.Visible = True
                RP1c.Visible = True
                NZ1c.Visible = True
                W1c.Visible = True
                titulo.Text = "Cálculo de engrenagens cilíndricas - Externa x Externa"

            End If
            ' Runs after the inputs and the mode are set. The DE1g, DE2g, DI1g and DI2g values
            ' read next are copied into the diameter variables and their boxes.
            recalc_apos_abre_2()
            DE1 = DE1g
            DE2 = DE2g
            DI1 = DI1g
            DI2 = DI2g
            DE1c.Text = DE1


            DE2c.Text = DE2

            DI1c.Text = DI1
            DI2c.Text = DI2
            ' After validation, Button5 returns to black and Recalcular is hidden.
            valida()
            Button5.ForeColor = Color.Black
            Recalcular.Visible = False
            primecalc = 1

        End If



    End Sub

    Private Sub casac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles casac.TextChanged

    End Sub

    ''' <summary>
    ''' casa is taken from the box only when it loses focus, and is used as the decimal-place count
    ''' for FormatNumber when a model is opened.
    ''' </summary>
    Private Sub casac_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles casac.LostFocus
        casa = casac.Text
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub

    Private Sub MNc_QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles MNc.QueryAccessibilityHelp

    End Sub

    ''' <summary>
    ''' Double-clicking the form background or any group box minimizes the form.
    ''' </summary>
    Private Sub Folha1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Entrada_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Entrada.Enter

    End Sub

    Private Sub Entrada_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Entrada.DoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub GroupBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.DoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub GroupBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox2.DoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Usinagem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Usinagem.Enter

    End Sub

    Private Sub Usinagem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Usinagem.DoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub GroupBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.DoubleClick
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub analisegeo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analisegeo.Click

    End Sub

    Private Sub FerramentasToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FerramentasToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Toggles gear 1 between external (Internayes = 1) and internal (Internayes = 2).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonR1EI.Click
        If Internayes = 1 Then
            ButtonR1EI.Text = "Interna"
            Internayes = 2
            ' Each press swaps the AD1c and FPDc texts through CDbl, e.g. 0.25 and 0.38 become
            ' 0.38 and 0.25. Two presses restore the original values, and a non-numeric box makes
            ' CDbl throw before anything changes.
            ad1temp = CDbl(AD1c.Text)
            fpdtemp = CDbl(FPDc.Text)
            AD1c.Text = fpdtemp
            FPDc.Text = ad1temp
            ' Internal mode hides gear 1's chamfer, RP, NZ and W boxes; the external branch shows
            ' them again.
            Diainich1c.Visible = False
            chang1c.Visible = False
            RP1c.Visible = False
            NZ1c.Visible = False
            W1c.Visible = False
            titulo.Text = "Cálculo de engrenagens cilíndricas - Interna x Externa"
        Else

            ButtonR1EI.Text = "Externa"
            Internayes = 1
            ad1temp = CDbl(AD1c.Text)
            fpdtemp = CDbl(FPDc.Text)
            AD1c.Text = fpdtemp
            FPDc.Text = ad1temp
            Diainich1c.Visible = True
            chang1c.Visible = True
            RP1c.Visible = True
            NZ1c.Visible = True
            W1c.Visible = True
            titulo.Text = "Cálculo de engrenagens cilíndricas - Externa x Externa"

        End If


    End Sub

    Private Sub Label5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles titulo.Click

    End Sub

    Private Sub ArquivoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArquivoToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Grau_recobr_1 runs on every change of RecobrSch, both on and off.
    ''' </summary>
    Private Sub RecobrSch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecobrSch.CheckedChanged
        Grau_recobr_1()

    End Sub

    Private Sub Diainich1c_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Diainich1c.TabIndexChanged

    End Sub

    ''' <summary>
    ''' Exits early for separators and backspace under the same rules as the other filters. No
    ''' branch sets Handled, so every key reaches the box.
    ''' </summary>
    Private Sub Diainich1c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Diainich1c.KeyPress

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

    End Sub

    Private Sub Diainich2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Diainich2c.KeyPress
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

    End Sub

    ''' <summary>
    ''' CDbl raises an exception if the text is empty or not a number.
    ''' </summary>
    Private Sub Diainich1c_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Diainich1c.LostFocus
        Diainich1 = CDbl(Diainich1c.Text)
        ' Compares against the current DE1. E.g. with DE1 = 100 and an entry of 102, a message is
        ' shown and the box turns red; an entry of 98 turns it silver.
        If Diainich1 > DE1 Then
            MsgBox("Diâmetro de início do chanfro 1 não pode ser maior que o diâmetro externo 1")
            Diainich1c.BackColor = Color.Red
        Else
            Diainich1c.BackColor = Color.Silver
        End If
    End Sub

    ''' <summary>
    ''' Gear 2 counterpart, checked against DE2.
    ''' </summary>
    Private Sub Diainich2c_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Diainich2c.LostFocus
        Diainich2 = CDbl(Diainich2c.Text)
        If Diainich2 > DE2 Then
            MsgBox("Diâmetro de início do chanfro 2 não pode ser maior que o diâmetro externo 2")
            Diainich2c.BackColor = Color.Red
        Else
            Diainich2c.BackColor = Color.Silver

        End If

    End Sub

    Private Sub FolgaDeEngrenamentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolgaDeEngrenamentoToolStripMenuItem.Click
        Folga_Engrenamento_v1.Visible = True
    End Sub

    ''' <summary>
    ''' With Beta = 0 a length edit leaves Grecobrc's colour unchanged; any other Beta marks it red.
    ''' </summary>
    Private Sub CompEngc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompEngc.TextChanged
        If Beta = 0 Then Exit Sub
        Grecobrc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same separator and digit filter as Dpino1c_KeyPress.
    ''' </summary>
    Private Sub CompEngc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CompEngc.KeyPress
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

    Private Sub CompEngc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CompEngc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Comprimento da engrenagem = " + CompEngc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()

        End If
    End Sub

    Private Sub Grecobrc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grecobrc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the current overlap result text, whether or not Grecobrc is marked red.
    ''' </summary>
    Private Sub Grecobrc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grecobrc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Grau de recobrimento = " + Grecobrc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Opens the form that derives the module from the span measurement.
    ''' </summary>
    Private Sub CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem.Click
        ER_M_pelo_W.Visible = True

    End Sub

End Class
