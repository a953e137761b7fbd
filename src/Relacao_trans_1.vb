''' <summary>
''' Transmission ratio of the pair, i = Z2 / Z1 (wheel 1 driving).
''' </summary>
Public Class Relacao_trans_1

    ''' <summary>
    ''' Starts from the shared tooth counts Z1 and Z2; the ratio box is left for Button1 to fill.
    ''' </summary>
    Private Sub Relacao_trans_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        TextBox1.Text = Z1
        TextBox2.Text = Z2
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Empty boxes get their own message, since Val of an empty text is 0 and would fall to the
        ' zero check below.
        If TextBox1.Text = "" Then MsgBox("Número de dentes da roda 1 está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Número de dentes da roda 2 está faltando.") : Exit Sub
        Dim za As Double = Val(TextBox1.Text)
        Dim zb As Double = Val(TextBox2.Text)
        ' Refusing zero here also keeps the division below from dividing by zero.
        If za < 1 Or zb < 1 Then MsgBox("Número de dentes deve ser maior que 0") : Exit Sub
        ' Example: Z1 17, Z2 40: i = 40 / 17 = 2.353.
        TextBox3.Text = FormatNumber(zb / za, casa, , , TriState.False)
        ' Blue marks a ratio computed from the current boxes; editing either box turns it red.
        TextBox3.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        TextBox3.ForeColor = Color.Red
    End Sub

    Private Sub Dentes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        ' A tooth count is a whole number: only digits and backspace.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick, TextBox3.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            ' Only with logging on: appends the box's Tag and text to the shared logrd and copies
            ' the whole log into LOGRDC.
            logrd = logrd & "Relação de transmissão - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Caret to the end, then scroll, so the newest line shows.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
