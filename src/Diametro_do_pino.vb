''' <summary>
''' Pin diameter for the measurement over pins, by the program's own rule: the same formulas that
''' RESOBREPINOS2 (Recal_Sobre_pinos_2) uses for Folha1's Dpino1c, for an external gear and for an
''' internal one (Internayes = 2), here on the window's own fields instead of the globals.
''' </summary>
Public Class Diametro_do_pino

    Private Sub Diametro_do_pino_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        ' Opened from Medida_sobre_pinos (ligatransf = 1): its own fields are the gear to size the
        ' pin for, and the transfer button hands the result back to it.
        If ligatransf = 1 Then
            Button2.Visible = True
            Mloc.Text = Medida_sobre_pinos.Mlocalc.Text
            zloc.Text = Medida_sobre_pinos.zlocalc.Text
            alfaloc.Text = Medida_sobre_pinos.alfalocalc.Text
            betaloc.Text = Medida_sobre_pinos.betalocalc.Text
            xloc.Text = Medida_sobre_pinos.xlocalc.Text
            RadioButton2.Checked = Medida_sobre_pinos.RadioButton2.Checked
        Else
            Button2.Visible = False
            Mloc.Text = Mn
            zloc.Text = Z1
            alfaloc.Text = Alfa
            betaloc.Text = Beta
            xloc.Text = X1
            RadioButton2.Checked = (Internayes = 2)
        End If
        For Each c As Control In Controls
            If TypeOf c Is Label Then c.ForeColor = Textocolor
        Next
        GroupBox1.ForeColor = Textocolor
        RadioButton1.ForeColor = Textocolor
        RadioButton2.ForeColor = Textocolor
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If Mloc.Text = "" Then MsgBox("Módulo está faltando.") : Exit Sub
        If zloc.Text = "" Then MsgBox("Número de dentes da engrenagem está faltando.") : Exit Sub
        If alfaloc.Text = "" Then MsgBox("Ângulo de pressão está faltando.") : Exit Sub
        If betaloc.Text = "" Then MsgBox("Ângulo de hélice está faltando.") : Exit Sub
        If xloc.Text = "" Then MsgBox("Fator de correção X está faltando.") : Exit Sub
        Dim m As Double = Mloc.Text
        Dim z As Double = zloc.Text
        Dim alfan As Double = alfaloc.Text
        Dim betan As Double = betaloc.Text
        Dim x As Double = xloc.Text
        If m <= 0 Then MsgBox("Módulo deve ser maior que 0.") : Exit Sub
        If z < 3 Then MsgBox("Número de dentes da engrenagem não pode ser menor que 3.") : Exit Sub
        If alfan <= 0 Or alfan >= 90 Then MsgBox("Ângulo de pressão deve ser maior que 0 e menor que 90.") : Exit Sub
        If betan < 0 Or betan >= 90 Then MsgBox("Ângulo de hélice deve ser maior ou igual a 0 e menor que 90.") : Exit Sub

        Dim alfar As Double = alfan * Math.PI / 180
        Dim betar As Double = betan * Math.PI / 180
        ' Involutes of the normal and of the transverse pressure angle (evoalfa and evoapf).
        Dim evoa As Double = Math.Tan(alfar) - alfar
        Dim apf As Double = Math.Atan(Math.Tan(alfar) / Math.Cos(betar))
        Dim evoap As Double = Math.Tan(apf) - apf
        Dim a1, a2, a3, a4, a5, dpino As Double
        If RadioButton1.Checked = True Then
            ' External gear. With X 0 and beta 0 the pin touches the flanks on the pitch circle:
            ' z m cos(alfa) (tan(alfa + 90°/z) - tan(alfa)); z 30, m 2, alfa 20 give
            ' 56.3816 * (0.424475 - 0.363970) = 3.4113.
            a1 = z * (evoap / evoa)
            a2 = Math.Atan(((z + 2 * x * Math.Cos(betar)) / z) * Math.Tan(betar))
            a3 = Math.Acos((Math.Cos(alfar) * Math.Cos(betar)) / (Math.Cos(a2) * (1 + 2 * (x / z) * Math.Cos(betar))))
            a4 = (a1 / Math.PI) * (Math.Tan(a3) - 2 * (x / a1) * Math.Tan(alfar) - evoa) + 0.5
            a5 = 180 * (a4 / a1)
            dpino = a1 * m * Math.Cos(alfar) * (Math.Tan(a5 * Math.PI / 180) - Math.Tan(a3))
        Else
            ' Internal gear, on the virtual tooth count z / cos³(beta). With X 0 and beta 0:
            ' z m cos(alfa) (inv(alfa + 90°/z) + 90°/z - inv(alfa)); z 60, m 2, alfa 20 give
            ' 112.763 * (0.018664 + 0.026180 - 0.014904) = 3.3762.
            a1 = z / (Math.Cos(betar) ^ 3)
            a2 = (Math.PI / (2 * a1)) - evoa - ((2 * x * Math.Tan(alfar)) / a1)
            a3 = Math.Acos((a1 * m * Math.Cos(alfar)) / ((a1 + 2 * x) * m))
            a4 = Math.Tan(a3) + a2
            a5 = Math.Tan(a4) - a4
            dpino = a1 * m * Math.Cos(alfar) * (a5 + a2)
        End If
        ' A profile shift too negative for the tooth count leaves the Acos argument outside -1..1.
        If Double.IsNaN(dpino) Or dpino <= 0 Then MsgBox("Fator de correção X fora da faixa para este número de dentes.") : Exit Sub
        dpinoloc.Text = FormatNumber(dpino, casa, , , TriState.False)
        dpinoloc.ForeColor = Color.Blue
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Medida_sobre_pinos.dpinolocalc.Text = dpinoloc.Text
    End Sub

    Private Sub Diametro_do_pino_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The transfer button stays hidden on the next open unless ligatransf is set to 1 again.
        ligatransf = 0
    End Sub

    Private Sub Entradas_TextChanged(sender As Object, e As System.EventArgs) Handles Mloc.TextChanged, zloc.TextChanged, alfaloc.TextChanged, betaloc.TextChanged, xloc.TextChanged, RadioButton1.CheckedChanged
        ' Red marks the result as out of date until Atualizar computes it again.
        dpinoloc.ForeColor = Color.Red
    End Sub

    Private Sub Entradas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Mloc.KeyPress, zloc.KeyPress, alfaloc.KeyPress, betaloc.KeyPress, xloc.KeyPress
        ' Backspace always passes. The tooth count takes digits only; the others '.' (46) when
        ' pontodecimal is not 1 or ',' (44) when it is 1, and X also '-' (45).
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If sender IsNot zloc Then
            If Asc(e.KeyChar) = 45 And sender Is xloc Then Exit Sub
            If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
            If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub
End Class
