''' <summary>
''' Smallest tooth number cut by a rack without undercut (profile shift 0):
''' z = 2 * cos(Beta) / sin^2(at), with the transverse pressure angle tan(at) = tan(an) / cos(Beta).
''' The limit itself is shown, and the whole number above it.
''' </summary>
Public Class Numero_minimo_de_dentes

    Private Sub Numero_minimo_de_dentes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        TextBox1.Text = Alfa
        TextBox2.Text = Beta
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Ângulo de pressão está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Ângulo de hélice está faltando.") : Exit Sub
        Dim an As Double = Val(Replace(TextBox1.Text, ",", ".")) * Math.PI / 180
        Dim b As Double = Val(Replace(TextBox2.Text, ",", ".")) * Math.PI / 180
        If an <= 0 Or an >= Math.PI / 2 Then MsgBox("Ângulo de pressão deve ser maior que 0 e menor que 90") : Exit Sub
        If b >= Math.PI / 2 Then MsgBox("Ângulo de hélice deve ser menor que 90") : Exit Sub
        Dim at As Double = Math.Atan(Math.Tan(an) / Math.Cos(b))
        ' Example: 20 degrees, spur: sin 20 = 0.342020, squared 0.116978, 2 / 0.116978 = 17.097, so
        ' 18 teeth (17 teeth keep a slight undercut). The rounding to 6 decimals keeps an exact
        ' limit such as 8 for 30 degrees from going up to 9.
        Dim zg As Double = 2 * Math.Cos(b) / Math.Sin(at) ^ 2
        TextBox3.Text = FormatNumber(zg, casa, , , TriState.False)
        TextBox4.Text = Math.Ceiling(Math.Round(zg, 6))
        TextBox3.ForeColor = Color.Blue
        TextBox4.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged
        TextBox3.ForeColor = Color.Red
        TextBox4.ForeColor = Color.Red
    End Sub

    Private Sub Decimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        ' Backspace and digits pass; the decimal mark is '.' when pontodecimal is not 1, ',' when
        ' it is 1.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
        If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick, TextBox3.DoubleClick, TextBox4.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            logrd = logrd & "Número mínimo de dentes - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
