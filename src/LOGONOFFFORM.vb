''' <summary>
''' Shows the shared log text `logrd` in the `LOGRDC` text box and keeps the two in step: loading
''' copies the variable into the box, and every edit copies it back. The box is resized to follow
''' the form. The same `logrd` feeds the print page, so edits made here also appear in the preview
''' and printout. Closing the form unchecks the matching options on `Preferencias` and `Folha1`.
''' </summary>
Public Class LOGONOFFFORM

    Private Sub LOGONOFFFORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'alinhando o texto conforme forma do formulário
        LOGRDC.Height = Me.Height - 54
        LOGRDC.Width = Me.Width - 18

        ' Setting the text fires `LOGRDC_TextChanged`, which writes the same value back into
        ' `logrd`.
        LOGRDC.Text = logrd

    End Sub

    Private Sub LOGRDC_TextChanged(sender As Object, e As EventArgs) Handles LOGRDC.TextChanged
        ' This keeps the shared variable matching what is on screen for other code and for
        ' printing.
        logrd = LOGRDC.Text
    End Sub



    Private Sub LOGONOFFFORM_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        'alinhando o texto conforme forma do formulário
        LOGRDC.Height = Me.Height - 54
        LOGRDC.Width = Me.Width - 18
    End Sub


    Private Sub LOGONOFFFORM_RightToLeftChanged(sender As Object, e As EventArgs) Handles Me.RightToLeftChanged

    End Sub

    
    Private Sub LOGONOFFFORM_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Preferencias.CheckBox1.Checked = False
        ' Clearing these boxes marks the log window as no longer open.
        Folha1.LOGinicio.Checked = False
    End Sub

    Private Sub CopiarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarToolStripMenuItem.Click
        Clipboard.SetDataObject(LOGRDC.SelectedText)
    End Sub

    Private Sub SairToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SairToolStripMenuItem.Click
        ' Only hides the form, so `FormClosed` does not run and the two checkboxes stay checked.
        Me.Visible = False
    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim fontx As Font
        fontx = New Font("Courier New", 10, GraphicsUnit.Point)
        Static pagina As Integer = 1
        Static totalPaginas As Integer = 2

        ' Print the title and the log text using the specified font
        e.Graphics.DrawString("Roda Dentada V2 - log de cálculo - " + nomearq, fontx, Brushes.Black, 100, 70)
        e.Graphics.DrawString(" ", fontx, Brushes.Black, 100, 85)
        ' The whole log is drawn in one call at y 100, below the title at 70 and the blank line at
        ' 85, on a single page.
        e.Graphics.DrawString(logrd, fontx, Brushes.Black, 100, 100)

        ' Prevent other pages from printing.
        e.HasMorePages = False
        ' A new font is created on each page call, so it is disposed here.
        fontx.Dispose()
    End Sub

    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click

        PrintPreviewDialog2.Document = PrintDocument2
        PrintPreviewDialog2.ShowDialog()

    End Sub

    Private Sub PrintPreviewDialog1_Load(sender As Object, e As EventArgs) Handles PrintPreviewDialog2.Load

    End Sub

    Private Sub ConfigurarImpressoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurarImpressoraToolStripMenuItem.Click
        Dim printDialog1 As New PrintDialog()
        ' Printer settings chosen here are stored on `PrintDocument2`, which the preview also
        ' uses.
        printDialog1.Document = PrintDocument2
        printDialog1.ShowDialog()
    End Sub
End Class
