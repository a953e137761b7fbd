' Links this form's controls to the Preview, LOGONOFFFORM and Folha1 forms through shared state.
' Two check boxes drive the rest: analisegeoSF shows or hides Preview and sets its check boxes,
' and LOGinicioSF turns logging on or off by setting logonoff to 1 or 0. Every DoubleClick handler
' does nothing unless logonoff is 1. When it is, the handler appends a labelled line holding its
' box's current text to the shared string logrd. It then rewrites LOGRDC from logrd, so the log
' keeps every line in click order until something outside these handlers resets logrd. DMCc also
' copies its text into DMC, but only while Primcalcsf is 1.
Partial Public Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps Preview in step with analisegeoSF. Checking it opens Preview with only CheckBox1
    ''' active. Unchecking it hides Preview and restores CheckBox2 and Monta_CkBox8 as checked and
    ''' visible.
    ''' </summary>
    Private Sub analisegeo_CheckedChanged(sender As Object, e As System.EventArgs) Handles analisegeoSF.CheckedChanged
        ' The title is set before the branch, so it changes on uncheck as well, even though
        ' Preview is then hidden.
        Preview.Text = "Preview - Análise geométrica"
        If analisegeoSF.Checked = True Then
            Preview.Visible = True
            ' Folha1.analisegeo is cleared in both branches, so toggling here never leaves that
            ' box checked.
            Folha1.analisegeo.Checked = False
            ' CheckBox1 is forced checked in both branches, so toggling never clears it.
            Preview.CheckBox1.Checked = True
            Preview.CheckBox2.Checked = False
            ' Unchecking and hiding CheckBox2 and Monta_CkBox8 leaves CheckBox1 as the only one of
            ' the three still checked.
            Preview.CheckBox2.Visible = False
            Preview.Monta_CkBox8.Checked = False
            Preview.Monta_CkBox8.Visible = False
        Else
            ' This branch undoes the hiding done above. Both boxes come back checked, whatever
            ' state they had before the check.
            Preview.Visible = False
            Folha1.analisegeo.Checked = False
            Preview.CheckBox1.Checked = True
            Preview.CheckBox2.Checked = True
            Preview.CheckBox2.Visible = True
            Preview.Monta_CkBox8.Checked = True
            Preview.Monta_CkBox8.Visible = True
        End If
        ' Set to 2 on every toggle, either way, so code reading PrevSFCO cannot tell from this
        ' value whether the preview was opened or closed.
        PrevSFCO = 2
    End Sub
    ''' <summary>
    ''' Mirrors LOGinicioSF into three places: the log window's visibility, the logonoff flag and
    ''' Folha1's matching check box. The two forms' boxes therefore end up agreeing.
    ''' </summary>
    Private Sub LOGinicio_CheckedChanged(sender As Object, e As System.EventArgs) Handles LOGinicioSF.CheckedChanged
        If LOGinicioSF.Checked = True Then
            LOGONOFFFORM.Visible = True
            ' Every DoubleClick handler below compares logonoff with 1, so double-clicks record
            ' nothing until this line has run.
            logonoff = 1
            Folha1.LOGinicio.Checked = True
        Else
            LOGONOFFFORM.Visible = False
            ' With logonoff at 0, later double-clicks are ignored, but lines already in logrd and
            ' LOGRDC stay there.
            logonoff = 0
            Folha1.LOGinicio.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the pattern every DoubleClick handler follows. For example, if logrd already holds one
    ''' line and Relacaoc shows 40, logrd becomes that line followed by "Sem Fim e Coroa - Relação
    ''' de transmissão = 40" and a newline.
    ''' </summary>
    Private Sub Relacaoc_DoubleClick(sender As Object, e As System.EventArgs) Handles Relacaoc.DoubleClick
        If logonoff = 1 Then
            ' The box text is appended as shown, unparsed. An empty box still adds a line that
            ' ends in "= ".
            logrd = logrd & "Sem Fim e Coroa - Relação de transmissão = " & Relacaoc.Text & Environment.NewLine
            ' The whole accumulated string replaces LOGRDC's text each time rather than being
            ' appended to it. Any edits made directly in LOGRDC are overwritten on the next logged
            ' click.
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Setting SelectionStart to Text.Length puts the caret after the last character, so
            ' ScrollToCaret brings the newest line into view.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            ' Refresh repaints LOGRDC straight away rather than waiting for the next paint cycle.
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Logs the theoretical centre distance. ECCc below logs the real one under a different label,
    ''' so the two stay distinguishable in the log.
    ''' </summary>
    Private Sub ECc_DoubleClick(sender As Object, e As System.EventArgs) Handles ECc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Entre centros teórico = " & ECc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same append-and-scroll sequence as Relacaoc, labelled for the number of starts.
    ''' </summary>
    Private Sub Nentradasc_DoubleClick(sender As Object, e As System.EventArgs) Handles Nentradasc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Número de entradas = " & Nentradasc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Like the other boxes, this one logs on a double-click. Each double-click on Alfac while
    ''' logging is on appends one "Ângulo de pressão" line.
    ''' </summary>
    Private Sub Alfac_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Alfac.MouseDoubleClick
        ' Nothing is read from e, so the mouse button and position have no effect on what gets
        ' logged.
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Ângulo de pressão = " & Alfac.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Appends the Sem Fim pitch diameter with the same gate and scroll steps.
    ''' </summary>
    Private Sub DPSFc_DoubleClick(sender As Object, e As System.EventArgs) Handles DPSFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. primitivo do Sem Fim = " & DPSFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Logs the Coroa X factor exactly as XCOROAC displays it, with no formatting applied.
    ''' </summary>
    Private Sub XCOROAC_DoubleClick(sender As Object, e As System.EventArgs) Handles XCOROAC.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Fator X da Coroa = " & XCOROAC.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub ECCc_TextChanged(sender As Object, e As System.EventArgs) Handles ECCc.TextChanged

    End Sub

    ''' <summary>
    ''' Labelled "Entre centros Real", which keeps this line apart from ECc's "Entre centros
    ''' teórico" line.
    ''' </summary>
    Private Sub ECCc_DoubleClick(sender As Object, e As System.EventArgs) Handles ECCc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Entre centros Real = " & ECCc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Passoc_TextChanged(sender As Object, e As System.EventArgs) Handles Passoc.TextChanged

    End Sub

    ''' <summary>
    ''' Labelled "Passo frontal" with a lowercase f. PassoCOFc below uses "Passo Frontal" with a
    ''' capital F for its own box.
    ''' </summary>
    Private Sub Passoc_DoubleClick(sender As Object, e As System.EventArgs) Handles Passoc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Passo frontal = " & Passoc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Mfc_TextChanged(sender As Object, e As System.EventArgs) Handles Mfc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the frontal module. Mnc below logs the normal module under a separate label.
    ''' </summary>
    Private Sub Mfc_DoubleClick(sender As Object, e As System.EventArgs) Handles Mfc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Módulo Frontal = " & Mfc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Mnc_DoubleClick(sender As Object, e As System.EventArgs) Handles Mnc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Módulo Normal = " & Mnc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' The external and internal Sem Fim diameters, here and in DISFc, each add their own line per
    ''' double-click.
    ''' </summary>
    Private Sub DESFc_DoubleClick(sender As Object, e As System.EventArgs) Handles DESFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. Externo Sem Fim = " & DESFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DISFc_DoubleClick(sender As Object, e As System.EventArgs) Handles DISFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. Interno Sem Fim = " & DISFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub PASSOSFNC_TextChanged(sender As Object, e As System.EventArgs) Handles PASSOSFNC.TextChanged

    End Sub

    ''' <summary>
    ''' Uses the label "Sem Fim e Coroa - Passo Normal", the same text PASSOCOc uses, so the two
    ''' boxes' log lines differ only in their values and their position in the log.
    ''' </summary>
    Private Sub PASSOSFNC_DoubleClick(sender As Object, e As System.EventArgs) Handles PASSOSFNC.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Passo Normal = " & PASSOSFNC.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub PASSOSFc_TextChanged(sender As Object, e As System.EventArgs) Handles PASSOSFc.TextChanged

    End Sub

    ''' <summary>
    ''' Labelled just "Passo", unlike the frontal and normal pitch entries.
    ''' </summary>
    Private Sub PASSOSFc_DoubleClick(sender As Object, e As System.EventArgs) Handles PASSOSFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Passo = " & PASSOSFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub EFSFc_TextChanged(sender As Object, e As System.EventArgs) Handles EFSFc.TextChanged

    End Sub

    Private Sub EFSFc_DoubleClick(sender As Object, e As System.EventArgs) Handles EFSFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Espessura Frontal Sem Fim = " & EFSFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub AXAP2c_TextChanged(sender As Object, e As System.EventArgs) Handles AXAP2c.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the thread angle text from AXAP2c.
    ''' </summary>
    Private Sub AXAP2c_DoubleClick(sender As Object, e As System.EventArgs) Handles AXAP2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Ângulo do filete = " & AXAP2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub CUSFc_TextChanged(sender As Object, e As System.EventArgs) Handles CUSFc.TextChanged

    End Sub

    Private Sub CUSFc_DoubleClick(sender As Object, e As System.EventArgs) Handles CUSFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Comprim. útil do Sem Fim = " & CUSFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' F2SFC logs the Coroa clearance and F1SFC below logs the Sem Fim clearance. The labels follow
    ''' the control, not the digit order.
    ''' </summary>
    Private Sub F2SFC_DoubleClick(sender As Object, e As System.EventArgs) Handles F2SFC.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Folga Interno Coroa = " & F2SFC.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub F1SFC_DoubleClick(sender As Object, e As System.EventArgs) Handles F1SFC.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Folga Interno Sem Fim = " & F1SFC.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub ZCOROAc_TextChanged(sender As Object, e As System.EventArgs) Handles ZCOROAc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the Coroa tooth count as text, with no check that it is a whole number.
    ''' </summary>
    Private Sub ZCOROAc_DoubleClick(sender As Object, e As System.EventArgs) Handles ZCOROAc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Número de dentes Coroa = " & ZCOROAc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Copies the displayed text into DMC only while Primcalcsf equals 1. With any other value,
    ''' changes to DMCc leave DMC as it was.
    ''' </summary>
    Private Sub DMCc_TextChanged(sender As Object, e As System.EventArgs) Handles DMCc.TextChanged
        If Primcalcsf = 1 Then
            DMC = DMCc.Text
        End If
    End Sub

    ''' <summary>
    ''' Logs whatever DMCc holds at the moment of the click, which may differ from DMC if Primcalcsf
    ''' was not 1 when the text changed.
    ''' </summary>
    Private Sub DMCc_DoubleClick(sender As Object, e As System.EventArgs) Handles DMCc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. Máximo Coroa = " & DMCc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DECOc_DoubleClick(sender As Object, e As System.EventArgs) Handles DECOc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. externo Coroa = " & DECOc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Logs the Coroa pitch diameter. DECOc and DICOc alongside log its external and internal
    ''' diameters.
    ''' </summary>
    Private Sub DPCOROAc_DoubleClick(sender As Object, e As System.EventArgs) Handles DPCOROAc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. primitivo Coroa = " & DPCOROAc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DICOc_DoubleClick(sender As Object, e As System.EventArgs) Handles DICOc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Diâm. interno Coroa = " & DICOc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub BETACOROAc_TextChanged(sender As Object, e As System.EventArgs) Handles BETACOROAc.TextChanged

    End Sub

    Private Sub BETACOROAc_DoubleClick(sender As Object, e As System.EventArgs) Handles BETACOROAc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Ângulo hélice Coroa = " & BETACOROAc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub PASSOCOc_TextChanged(sender As Object, e As System.EventArgs) Handles PASSOCOc.TextChanged

    End Sub

    ''' <summary>
    ''' Shares the "Passo Normal" label with PASSOSFNC, so repeated clicks on either box add lines
    ''' that look alike apart from the value.
    ''' </summary>
    Private Sub PASSOCOc_DoubleClick(sender As Object, e As System.EventArgs) Handles PASSOCOc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Passo Normal = " & PASSOCOc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub PassoCOFc_TextChanged(sender As Object, e As System.EventArgs) Handles PassoCOFc.TextChanged

    End Sub

    Private Sub PassoCOFc_DoubleClick(sender As Object, e As System.EventArgs) Handles PassoCOFc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Passo Frontal = " & PassoCOFc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub SSOCOROAc_TextChanged(sender As Object, e As System.EventArgs) Handles SSOCOROAc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the Coroa normal circular thickness under its own label.
    ''' </summary>
    Private Sub SSOCOROAc_DoubleClick(sender As Object, e As System.EventArgs) Handles SSOCOROAc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Espess. circular normal Coroa = " & SSOCOROAc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub LUCc_TextChanged(sender As Object, e As System.EventArgs) Handles LUCc.TextChanged

    End Sub

    Private Sub LUCc_DoubleClick(sender As Object, e As System.EventArgs) Handles LUCc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Largura útil Coroa = " & LUCc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub LUSCc_TextChanged(sender As Object, e As System.EventArgs) Handles LUSCc.TextChanged

    End Sub

    ''' <summary>
    ''' LUSCc logs the suggested Coroa width, and LUCc above logs the useful width. Each
    ''' double-click adds one more line.
    ''' </summary>
    Private Sub LUSCc_DoubleClick(sender As Object, e As System.EventArgs) Handles LUSCc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Largura sugerida Coroa = " & LUSCc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub RCc_TextChanged(sender As Object, e As System.EventArgs) Handles RCc.TextChanged

    End Sub

    ''' <summary>
    ''' Last of the logging handlers. It appends the Coroa relief radius with the same gate,
    ''' rewrite, caret and scroll sequence.
    ''' </summary>
    Private Sub RCc_DoubleClick(sender As Object, e As System.EventArgs) Handles RCc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Sem Fim e Coroa - Raio alívio Coroa = " & RCc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub


End Class
