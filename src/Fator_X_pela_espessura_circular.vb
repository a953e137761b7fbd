''' <summary>
''' Profile shift X from the normal circular tooth thickness measured on the reference circle:
''' s = Mn * (pi / 2 + 2 * X * tan(an)), so X = (s - Mn * pi / 2) / (2 * Mn * tan(an)).
''' </summary>
Public Class Fator_X_pela_espessura_circular

    Private Sub Fator_X_pela_espessura_circular_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        TextBox1.Text = Mn
        TextBox2.Text = Alfa
        ' SSo1 is wheel 1's thickness from the last Calcular (0 before it), which gives X1 back.
        If SSo1 > 0 Then TextBox3.Text = SSo1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Módulo está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Ângulo de pressão está faltando.") : Exit Sub
        If TextBox3.Text = "" Then MsgBox("Espessura circular está faltando.") : Exit Sub
        Dim m As Double = Val(Replace(TextBox1.Text, ",", "."))
        Dim an As Double = Val(Replace(TextBox2.Text, ",", ".")) * Math.PI / 180
        Dim s As Double = Val(Replace(TextBox3.Text, ",", "."))
        If m <= 0 Then MsgBox("Módulo deve ser maior que 0") : Exit Sub
        If an <= 0 Or an >= Math.PI / 2 Then MsgBox("Ângulo de pressão deve ser maior que 0 e menor que 90") : Exit Sub
        If s <= 0 Or s >= m * Math.PI Then MsgBox("Espessura circular deve ser maior que 0 e menor que o passo (Módulo x pi)") : Exit Sub
        ' Example: Mn 2, 20 degrees, s 3.5: (3.5 - 3.141593) / (4 * 0.363970) = 0.358407 / 1.455880
        ' = 0.246.
        Dim x As Double = (s - m * Math.PI / 2) / (2 * m * Math.Tan(an))
        TextBox4.Text = FormatNumber(x, casa, , , TriState.False)
        TextBox4.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub

    Private Sub Decimal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress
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
            logrd = logrd & "Fator X pela espessura circular - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
