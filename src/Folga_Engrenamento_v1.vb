''' <summary>
''' Backlash of the pair from the tooth-thickness allowances FE1 and FE2 ("Folga no dente" on the
''' main window). The program takes them as reductions of the normal tooth thickness: SSo1c shows
''' SSo1 - FE1 and RESOBREPINOS2 lowers MM1 by the same allowance. At the centre distance the
''' program works out, the teeth mesh without backlash, so all of it comes from FE1 + FE2.
''' </summary>
Public Class Folga_Engrenamento_v1

    Private Sub Folga_Engrenamento_v1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        For Each c As Control In Controls
            If TypeOf c Is Label Then c.ForeColor = Textocolor
        Next
        FE1loc.Text = FE1
        FE2loc.Text = FE2
        alfaloc.Text = Alfa
        betaloc.Text = Beta
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If FE1loc.Text = "" Then MsgBox("Folga no dente da roda 1 está faltando.") : Exit Sub
        If FE2loc.Text = "" Then MsgBox("Folga no dente da roda 2 está faltando.") : Exit Sub
        If alfaloc.Text = "" Then MsgBox("Ângulo de pressão está faltando.") : Exit Sub
        If betaloc.Text = "" Then MsgBox("Ângulo de hélice está faltando.") : Exit Sub
        Dim fe As Double = CDbl(FE1loc.Text) + CDbl(FE2loc.Text)
        Dim alfan As Double = alfaloc.Text
        Dim betan As Double = betaloc.Text
        If alfan <= 0 Or alfan >= 90 Then MsgBox("Ângulo de pressão deve ser maior que 0 e menor que 90.") : Exit Sub
        If betan < 0 Or betan >= 90 Then MsgBox("Ângulo de hélice deve ser maior ou igual a 0 e menor que 90.") : Exit Sub
        If fe < 0 Then MsgBox("A soma das folgas no dente não pode ser negativa.") : Exit Sub
        ' The normal thickness allowances open a gap fe along the pitch circle in the normal
        ' section; in the transverse plane it is fe / cos(beta), and along the line of action
        ' fe * cos(alfa n). Example: FE1 0.2 and FE2 0.1, alfa 20, beta 15: 0.3 / 0.965926 = 0.3106
        ' and 0.3 * 0.939693 = 0.2819.
        Dim jt As Double = fe / Math.Cos(betan * Math.PI / 180)
        Dim jn As Double = fe * Math.Cos(alfan * Math.PI / 180)
        jtloc.Text = FormatNumber(jt, casa, , , TriState.False)
        jnloc.Text = FormatNumber(jn, casa, , , TriState.False)
        jtloc.ForeColor = Color.Blue
        jnloc.ForeColor = Color.Blue
    End Sub

    Private Sub Entradas_TextChanged(sender As Object, e As System.EventArgs) Handles FE1loc.TextChanged, FE2loc.TextChanged, alfaloc.TextChanged, betaloc.TextChanged
        ' Red marks the results as out of date until Atualizar computes them again.
        jtloc.ForeColor = Color.Red
        jnloc.ForeColor = Color.Red
    End Sub

    Private Sub Entradas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles FE1loc.KeyPress, FE2loc.KeyPress, alfaloc.KeyPress, betaloc.KeyPress
        ' Backspace always passes; '.' (46) only when pontodecimal is not 1 and ',' (44) only when
        ' it is 1. The allowances may be negative, as in Folha1's FE1c, so they also take '-' (45).
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Asc(e.KeyChar) = 45 And (sender Is FE1loc Or sender Is FE2loc) Then Exit Sub
        If Asc(e.KeyChar) = 46 And pontodecimal <> 1 Then Exit Sub
        If Asc(e.KeyChar) = 44 And pontodecimal = 1 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub
End Class
