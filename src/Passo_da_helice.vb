''' <summary>
''' Helix lead pz = pi * Mn * Z / sin(Beta): the axial length of one turn of a tooth, the same at
''' every diameter of the gear.
''' </summary>
Public Class Passo_da_helice

    Private Sub Passo_da_helice_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        TextBox1.Text = Mn
        TextBox2.Text = Z1
        TextBox3.Text = Beta
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Módulo está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Número de dentes está faltando.") : Exit Sub
        If TextBox3.Text = "" Then MsgBox("Ângulo de hélice está faltando.") : Exit Sub
        Dim m As Double = Val(Replace(TextBox1.Text, ",", "."))
        Dim z As Double = Val(Replace(TextBox2.Text, ",", "."))
        Dim b As Double = Val(Replace(TextBox3.Text, ",", "."))
        If m <= 0 Then MsgBox("Módulo deve ser maior que 0") : Exit Sub
        If z < 1 Then MsgBox("Número de dentes deve ser maior que 0") : Exit Sub
        If b = 0 Then MsgBox("Ângulo de hélice igual a 0: engrenagem de dentes retos não tem passo de hélice.") : Exit Sub
        If b >= 90 Then MsgBox("Ângulo de hélice deve ser maior que 0 e menor que 90") : Exit Sub
        ' Example: Mn 2, Z 20, Beta 15: pi * 2 * 20 = 125.664, sin 15 = 0.258819, lead 485.527.
        Dim pz As Double = Math.PI * m * z / Math.Sin(b * Math.PI / 180)
        TextBox4.Text = FormatNumber(pz, casa, , , TriState.False)
        TextBox4.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub

    Private Sub Decimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress
        ' Backspace and digits pass; the decimal mark is '.' when pontodecimal is not 1, ',' when
        ' it is 1.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
        If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress
        ' A tooth count is a whole number: only digits and backspace.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick, TextBox3.DoubleClick, TextBox4.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            logrd = logrd & "Passo da hélice - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
