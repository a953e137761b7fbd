''' <summary>
''' Finds the angle whose involute tan(a) - a is the value typed, through NewtonRaphson_1.
''' </summary>
Public Class Angulo_da_evolvente

    Private Sub Angulo_da_evolvente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        ' The involute of the current pressure angle, so Atualizar gives Alfa back.
        TextBox1.Text = evoalfa
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then MsgBox("Valor da evolvente está faltando.") : Exit Sub
        Dim evo As Double = Val(Replace(TextBox1.Text, ",", "."))
        ' NewtonRaphson_1 starts at 40 degrees and finds the root only up to about 61 degrees, so
        ' the involute of 60 degrees (0.684853) is the largest value taken.
        Dim evo60 As Double = Math.Tan(Math.PI / 3) - Math.PI / 3
        If evo <= 0 Or evo > evo60 Then MsgBox("Valor da evolvente deve ser maior que 0 e no máximo " & FormatNumber(evo60, 6, , , TriState.False) & " (evolvente de 60°)") : Exit Sub
        ' ENVSM in, CENCSM out in radians. Example: 0.053751 gives 0.523597 rad, 30.000 degrees.
        ENVSM = evo
        Call NewtonRaphson_1()
        TextBox2.Text = FormatNumber(CENCSM * 180 / Math.PI, casa, , , TriState.False)
        TextBox2.ForeColor = Color.Blue
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox2.ForeColor = Color.Red
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Backspace and digits pass; the decimal mark is '.' when pontodecimal is not 1, ',' when
        ' it is 1.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
        If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub Caixa_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick, TextBox2.DoubleClick
        ' Each box names itself in its Tag.
        If logonoff = 1 Then
            logrd = logrd & "Ângulo pela evolvente - " & sender.Tag & " = " & sender.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
