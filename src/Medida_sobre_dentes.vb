''' <summary>
''' Calculates a gear's span measurement over a chosen number of teeth from module, pressure angle,
''' helix angle, tooth count, correction factor X and teeth to measure, and shows the result in
''' TextBox6. Load prefills the inputs from shared globals, the KeyPress handlers limit what can be
''' typed, and Button2 validates, parses and computes. Any edit to an input turns the result red to
''' mark it stale, and a fresh calculation turns it blue. When logonoff is 1, focusing or
''' double-clicking a field appends its label and value to the shared logrd text and mirrors that
''' text into LOGONOFFFORM.LOGRDC.
''' </summary>
Public Class Medida_sobre_dentes

    ''' <summary>
    ''' Fills five inputs from shared globals; TextBox5 (teeth to measure) is not filled here, and
    ''' Button2 refuses to compute while it is empty.
    ''' </summary>
    Private Sub Medida_sobre_dentes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        TextBox1.Text = Mn
        TextBox2.Text = Alfa
        TextBox3.Text = Z1
        TextBox4.Text = X1
        TextBox7.Text = Beta

        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Shows the Dentes_a_medir form with its Button2 enabled and visible, setting the shared
        ' flags transp19 and ligatransf to 1 around it.
        transp19 = 1
        Dentes_a_medir.Visible = True
        Dentes_a_medir.Button2.Enabled = True
        Dentes_a_medir.Button2.Visible = True
        ligatransf = 1
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' Checks each required field in a fixed order and stops at the first empty one with a
        ' message naming it; only emptiness is tested, so a field holding just a separator or
        ' minus sign passes and is parsed as 0.
        If TextBox1.Text = "" Then
            MsgBox("Módulo está faltando.")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            MsgBox("Ângulo de pressão está faltando.")
            Exit Sub
        End If
        If TextBox7.Text = "" Then
            MsgBox("Ângulo de Hélice está faltando.")
            Exit Sub
        End If
        If TextBox3.Text = "" Then
            MsgBox("Número de dentes da engrenagem está faltando.")
            Exit Sub
        End If
        If TextBox4.Text = "" Then
            MsgBox("Fator de correção X está faltando.")
            Exit Sub
        End If
        If TextBox5.Text = "" Then
            MsgBox("Dentes a medir está faltando.")
            Exit Sub
        End If
        Dim dec As Integer = Math.Sign(InStr(Format(0.1, "0.0"), ","))
        Dim mm As Double
        Dim pressao As Double
        Dim numdentes As Double
        Dim correcaoX As Double
        Dim dentesmedir As Double
        Dim bet As Double
        Dim inv, inva, Mdr As Double


        ' Commas become dots because Val reads only the dot as decimal separator, whatever the
        ' system culture; "2,5" becomes "2.5" and parses as 2.5, and Val stops at the first
        ' character it cannot read.
        mm = Val(Replace(TextBox1.Text, ",", "."))
        pressao = Val(Replace(TextBox2.Text, ",", "."))
        numdentes = Val(Replace(TextBox3.Text, ",", "."))
        correcaoX = Val(Replace(TextBox4.Text, ",", "."))
        dentesmedir = Val(Replace(TextBox5.Text, ",", "."))
        bet = Val(Replace(TextBox7.Text, ",", "."))
        ' Converts the normal pressure angle to the transverse one, atan(tan αn / cos β), in
        ' radians; with β = 0 it equals αn, so spur gears need no separate path.
        inv = Math.Atan(Math.Tan(pressao * Math.PI / 180) / Math.Cos(bet * Math.PI / 180))
        ' Involute function inv(αt) = tan αt − αt; for αn = 20° and β = 0, αt = 0.349066 rad and
        ' inva ≈ 0.363970 − 0.349066 = 0.014904.
        inva = Math.Tan(inv) - inv
        ' Span W = mn·cos αn·((k − 0.5)·π + z·inv αt) + 2·mn·x·sin αn, with k = dentesmedir.
        ' Example: mn = 2, αn = 20°, β = 0, z = 20, x = 0, k = 3 gives 2·0.939693·(7.853982 +
        ' 0.298080) ≈ 15.321; x = 0.5 would add 2·2·0.5·0.342020 ≈ 0.684.
        Mdr = (mm * Math.Cos(pressao * Math.PI / 180) * ((dentesmedir - 0.5) * Math.PI + numdentes * inva) + (2 * mm * correcaoX * Math.Sin(pressao * Math.PI / 180)))
        ' The value is computed before this check, but when serial is "DEMO" it is never written
        ' out, so the result box keeps its previous text.
        If serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
            Exit Sub
        Else
            ' Written with casa decimal places and GroupDigits set to False, so no thousands
            ' separators appear; blue marks the value as matching the current inputs.
            TextBox6.Text = FormatNumber(Mdr, casa, , , TriState.False)
            TextBox6.ForeColor = Color.Blue
        End If

    End Sub

    ''' <summary>
    ''' Recolours the result red, marking it stale until Button2 is pressed again; every other input
    ''' box does the same on change.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' Reapplies the shared background colour, picking up any change to fundocolor made since
        ' Load.
        Me.BackColor = fundocolor
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Backspace (8) and '.' (46) pass only when pontodecimal is not 1; the next check passes
        ' ',' (44) and backspace when it is 1, so backspace is always accepted and the one decimal
        ' character allowed depends on pontodecimal.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        ' Any other non-digit is swallowed, so letters, spaces and the other separator never reach
        ' the box; text pasted in does not pass through this handler.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Same filter as the other decimal fields, plus '-' (45) in both branches, so a minus sign
        ' is always accepted and X can be negative; where it sits in the text is not checked.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        ' Tooth count takes digits and backspace only, so neither a decimal separator nor a sign
        ' can be typed.
        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        If logonoff = 1 Then
            ' Appends the module to the shared log text, copies the whole log into LOGRDC, then
            ' moves the caret to the end and scrolls so the newest line is visible; this field
            ' logs on focus, the others on double-click.
            logrd = logrd + "Medida sobre dentes - Módulo = " & TextBox1.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Ângulo de Pressão = " & TextBox2.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox7_DoubleClick(sender As Object, e As EventArgs) Handles TextBox7.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Ângulo de Hélice = " & TextBox7.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox3.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Número de dentes da engrenagem = " & TextBox3.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox4_DoubleClick(sender As Object, e As EventArgs) Handles TextBox4.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Fator de correção X = " & TextBox4.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        TextBox6.ForeColor = Color.Red
    End Sub
    Private Sub TextBox5_DoubleClick(sender As Object, e As EventArgs) Handles TextBox5.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Núm. dentes a medir = " & TextBox5.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub
    ''' <summary>
    ''' Logs the text as displayed, which may be a stale red value if inputs changed after the last
    ''' calculation.
    ''' </summary>
    Private Sub TextBox6_DoubleClick(sender As Object, e As EventArgs) Handles TextBox6.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre dentes - Medida sobre dentes = " & TextBox6.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
