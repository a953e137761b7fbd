''' <summary>
''' Tooth numbers Z1 / Z2 for a wanted ratio i = Z2 / Z1: every Z1 from the minimum to the
''' maximum is tried with Z2 = i * Z1 rounded, and the pair nearest to i is kept (the smallest Z1
''' when several are as near). Z2 below the minimum is not taken.
''' </summary>
Public Class Dentes_pela_relacao_1

    Private Sub Dentes_pela_relacao_1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        If Z1 > 0 Then TextBox1.Text = Z2 / Z1
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Relação de transmissão está faltando.") : Exit Sub
        If TextBox2.Text = "" Then MsgBox("Número mínimo de dentes está faltando.") : Exit Sub
        If TextBox3.Text = "" Then MsgBox("Número máximo de dentes está faltando.") : Exit Sub
        Dim i As Double = Val(Replace(TextBox1.Text, ",", "."))
        Dim zmin As Double = Val(TextBox2.Text)
        Dim zmax As Double = Val(TextBox3.Text)
        If i <= 0 Then MsgBox("Relação de transmissão deve ser maior que 0") : Exit Sub
        If zmin < 3 Then MsgBox("Número mínimo de dentes não pode ser menor que 3") : Exit Sub
        If zmax < zmin Then MsgBox("Número máximo de dentes não pode ser menor que o mínimo") : Exit Sub
        ' Example: i 3.14159 from 17 to 120 teeth: 355 / 113 = 3.1415929, nearer than 333 / 106
        ' = 3.1415094 or 66 / 21 = 3.1428571.
        Dim za, zb As Double
        Dim erro As Double = Double.MaxValue
        For z As Double = zmin To zmax
            Dim z2 As Double = Math.Round(i * z)
            If z2 >= zmin And Math.Abs(z2 / z - i) < erro Then
                erro = Math.Abs(z2 / z - i)
                za = z
                zb = z2
            End If
        Next
        If za = 0 Then MsgBox("Nenhum par encontrado: a roda 2 ficaria com menos de " & zmin & " dentes. Aumente o número máximo de dentes.") : Exit Sub
        TextBox4.Text = za
        TextBox5.Text = zb
        TextBox6.Text = FormatNumber(zb / za, casa, , , TriState.False)
        TextBox4.ForeColor = Color.Blue
        TextBox5.ForeColor = Color.Blue
        TextBox6.ForeColor = Color.Blue
    End Sub

    Private Sub Entrada_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged
        TextBox4.ForeColor = Color.Red
        TextBox5.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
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

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick, TextBox3.DoubleClick, TextBox4.DoubleClick, TextBox5.DoubleClick, TextBox6.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            logrd = logrd & "Dentes pela relação - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
