''' <summary>
''' Simple planetary train (TEP simples): sun Zs, planets Zp and internal ring Zr, all of one
''' module, the ring fixed, the sun driving and the planet carrier driven.
''' </summary>
Public Class Epicicloidal

    Private Sub Epicicloidal_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        For Each c As Control In Controls
            If TypeOf c Is Label Then c.ForeColor = Textocolor
        Next
        ' The current pair is taken as one mesh of the train: wheel 2 is the planet, and wheel 1
        ' the sun of an external pair or the ring of an internal one (Internayes = 2).
        If Internayes = 2 Then
            zsloc.Text = Z1 - 2 * Z2
            zrloc.Text = Z1
        Else
            zsloc.Text = Z1
            zrloc.Text = Z1 + 2 * Z2
        End If
        nploc.Text = 3
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If zsloc.Text = "" Then MsgBox("Número de dentes do sol está faltando.") : Exit Sub
        If zrloc.Text = "" Then MsgBox("Número de dentes da coroa interna está faltando.") : Exit Sub
        If nploc.Text = "" Then MsgBox("Número de planetas está faltando.") : Exit Sub
        Dim zs As Integer = zsloc.Text
        Dim zr As Integer = zrloc.Text
        Dim np As Integer = nploc.Text
        If zs < 3 Then MsgBox("Número de dentes do sol não pode ser menor que 3.") : Exit Sub
        If zr <= zs Then MsgBox("O número de dentes da coroa interna deve ser maior que o número de dentes do sol.") : Exit Sub
        ' The planet spans the gap between sun and ring: zs + 2 zp = zr.
        If (zr - zs) Mod 2 <> 0 Then MsgBox("A diferença entre os dentes da coroa interna e do sol deve ser par.") : Exit Sub
        Dim zp As Integer = (zr - zs) / 2
        If zp < 3 Then MsgBox("Número de dentes dos planetas não pode ser menor que 3.") : Exit Sub
        If np < 1 Then MsgBox("Número de planetas deve ser maior que 0.") : Exit Sub
        zploc.Text = zp
        ' Ring fixed, sun to carrier: i = 1 + zr / zs. Example: zs 20, zr 70 give zp 25 and
        ' i = 1 + 3.5 = 4.5.
        iloc.Text = FormatNumber(1 + zr / zs, casa, , , TriState.False)
        ' N equally spaced planets assemble only when (zs + zr) / N is whole: 90 / 3 = 30 does,
        ' 90 / 4 = 22.5 does not.
        If (zs + zr) Mod np = 0 Then
            montloc.Text = "Sim (" & (zs + zr) / np & ")"
        Else
            montloc.Text = "Não (" & FormatNumber((zs + zr) / np, casa, , , TriState.False) & ")"
        End If
        ' The numbers of planets that assemble and whose tips (diameter (zp + 2) m, addendum one
        ' module) clear their neighbours on the carrier circle (zs + zp) m: (zs + zp) sin(180°/N)
        ' > zp + 2. Example: 45 sin(60°) = 39.0 > 27 for N 3, but 45 sin(36°) = 26.5 < 27 for N
        ' 5; of the divisors of 90 that leaves 2 and 3.
        Dim lista As String = ""
        Dim n As Integer
        For n = 2 To zs + zr
            If (zs + zr) Mod n = 0 And (zs + zp) * Math.Sin(Math.PI / n) > zp + 2 Then
                If lista <> "" Then lista = lista & ", "
                lista = lista & n
            End If
        Next
        If lista = "" Then lista = "Nenhum"
        listaloc.Text = lista
        zploc.ForeColor = Color.Blue
        iloc.ForeColor = Color.Blue
        montloc.ForeColor = Color.Blue
        listaloc.ForeColor = Color.Blue
    End Sub

    Private Sub Entradas_TextChanged(sender As Object, e As System.EventArgs) Handles zsloc.TextChanged, zrloc.TextChanged, nploc.TextChanged
        ' Red marks the results as out of date until Atualizar computes them again.
        zploc.ForeColor = Color.Red
        iloc.ForeColor = Color.Red
        montloc.ForeColor = Color.Red
        listaloc.ForeColor = Color.Red
    End Sub

    Private Sub Entradas_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles zsloc.KeyPress, zrloc.KeyPress, nploc.KeyPress
        ' Only digits and backspace get through: tooth and planet counts are whole numbers.
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub
End Class
