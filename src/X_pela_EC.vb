''' <summary>
''' Sum of the profile shifts X1 + X2 of an external pair from the real (working) centre distance:
''' cos(awt) = a / a' * cos(at), with a = Mn * (Z1 + Z2) / (2 * cos(Beta)), and
''' X1 + X2 = (Z1 + Z2) * (inv(awt) - inv(at)) / (2 * tan(an)).
''' </summary>
Public Class X_pela_EC

    Private Sub X_pela_EC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        TextBox1.Text = Mn
        TextBox2.Text = Z1
        TextBox3.Text = Z2
        TextBox4.Text = Alfa
        TextBox5.Text = Beta
        ' ECReal is the working centre distance of the last Calcular (0 before it).
        If ECReal > 0 Then TextBox6.Text = ECReal
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Módulo está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Número de dentes da roda 1 está faltando.") : Exit Sub
        If TextBox3.Text = "" Then MsgBox("Número de dentes da roda 2 está faltando.") : Exit Sub
        If TextBox4.Text = "" Then MsgBox("Ângulo de pressão está faltando.") : Exit Sub
        If TextBox5.Text = "" Then MsgBox("Ângulo de hélice está faltando.") : Exit Sub
        If TextBox6.Text = "" Then MsgBox("Entre centros real está faltando.") : Exit Sub
        Dim m As Double = Val(Replace(TextBox1.Text, ",", "."))
        Dim za As Double = Val(Replace(TextBox2.Text, ",", "."))
        Dim zb As Double = Val(Replace(TextBox3.Text, ",", "."))
        Dim an As Double = Val(Replace(TextBox4.Text, ",", ".")) * Math.PI / 180
        Dim b As Double = Val(Replace(TextBox5.Text, ",", ".")) * Math.PI / 180
        Dim ecr As Double = Val(Replace(TextBox6.Text, ",", "."))
        If m <= 0 Then MsgBox("Módulo deve ser maior que 0") : Exit Sub
        If za < 1 Or zb < 1 Then MsgBox("Número de dentes deve ser maior que 0") : Exit Sub
        If an <= 0 Or an >= Math.PI / 2 Then MsgBox("Ângulo de pressão deve ser maior que 0 e menor que 90") : Exit Sub
        If b >= Math.PI / 2 Then MsgBox("Ângulo de hélice deve ser menor que 90") : Exit Sub
        Dim at As Double = Math.Atan(Math.Tan(an) / Math.Cos(b))
        Dim a As Double = m * (za + zb) / (2 * Math.Cos(b))
        ' At a' = a * cos(at) the working pressure angle falls to 0; below it there is none.
        If ecr <= a * Math.Cos(at) Then MsgBox("Entre centros real deve ser maior que " & FormatNumber(a * Math.Cos(at), casa, , , TriState.False)) : Exit Sub
        ' Example: Mn 2, Z 30 + 20, 20 degrees, spur, a' 51: a = 50, cos(awt) = 50 / 51 * 0.939693
        ' = 0.921268, awt = 22.888 degrees, inv 0.022699 - inv 20 0.014904 = 0.007794,
        ' 50 * 0.007794 / 0.727940 = 0.535.
        Dim awt As Double = Math.Acos(a / ecr * Math.Cos(at))
        Dim soma As Double = (za + zb) * ((Math.Tan(awt) - awt) - (Math.Tan(at) - at)) / (2 * Math.Tan(an))
        TextBox7.Text = FormatNumber(soma, casa, , , TriState.False)
        TextBox7.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox5.TextChanged, TextBox6.TextChanged
        TextBox7.ForeColor = Color.Red
    End Sub

    Private Sub Decimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress
        ' Backspace and digits pass; the decimal mark is '.' when pontodecimal is not 1, ',' when
        ' it is 1.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
        If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Dentes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox3.KeyPress
        ' A tooth count is a whole number: only digits and backspace.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick, TextBox3.DoubleClick, TextBox4.DoubleClick, TextBox5.DoubleClick, TextBox6.DoubleClick, TextBox7.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            logrd = logrd & "Fator X pelo entre centros real - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
