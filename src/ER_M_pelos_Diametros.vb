''' <summary>
''' A Windows Forms calculator that estimates a gear's module from the tooth count, outside diameter
''' and root diameter typed into TextBox1 to TextBox3. Button1 writes two module estimates to
''' TextBoxTT. Button3 also reads a helix angle from TextBox4 and writes two angle-corrected modules
''' to TextBox6. Each result box turns blue when it is computed and red as soon as an input it
''' depends on is edited. KeyPress handlers limit which characters can be typed. Double-clicking an
''' input or result box appends its value to the shared log text in Definicoes.logrd when logging is
''' on.
''' </summary>
Public Class ER_M_pelos_Diametros
    Private Sub ER_M_pelos_Diametros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The shared theme colors in Definicoes are read only here, when the form loads.
        Me.BackColor = Definicoes.fundocolor
        Label1.ForeColor = Definicoes.Textocolor
        Label5.ForeColor = Definicoes.Textocolor
        Label2.ForeColor = Definicoes.Textocolor
        Label6.ForeColor = Definicoes.Textocolor
        Label3.ForeColor = Definicoes.Textocolor
        Label4.ForeColor = Definicoes.Textocolor
        Label7.ForeColor = Definicoes.Textocolor
        GroupBox1.ForeColor = Definicoes.Textocolor
        GroupBox2.ForeColor = Definicoes.Textocolor

    End Sub

    ''' <summary>
    ''' Gets the total tooth height as half the difference of the two diameters, then divides it by
    ''' two sums of addendum and dedendum factors. This gives one module per factor pair; the tooth
    ''' count is read but not used in this calculation.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim NumerodeDentes As Single
        Dim DiametroExterno, DiametroInterno, DD As Double
        Dim Alturatotal As Double
        Dim M1, M2, A1, A2, A3 As Double
        Dim response As String
        ' While the serial is "DEMO", no input is checked and nothing is computed.
        If Definicoes.serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
        Else
            If TextBox1.Text = "" Then
                MsgBox("Número de Dentes faltando")
            ElseIf TextBox2.Text = "" Then
                MsgBox("Diâmetro Externo faltando")
            ElseIf TextBox3.Text = "" Then
                MsgBox("Diâmetro Interno faltando")
            ElseIf Not IsNumeric(TextBox1.Text) Or Not IsNumeric(TextBox2.Text) Or Not IsNumeric(TextBox3.Text) Then
                MsgBox("Valor inválido")
            Else
                ' The text is converted implicitly using the current culture. Text that is not a
                ' number, such as a lone separator, is rejected above.
                NumerodeDentes = TextBox1.Text
                DiametroExterno = TextBox2.Text
                DiametroInterno = TextBox3.Text
                ' Example: outside 104 and root 95.5 give DD = 8.5 and a total height of 4.25.
                DD = DiametroExterno - DiametroInterno
                Alturatotal = DD / 2
                A1 = 1.0
                A2 = 1.167
                A3 = 1.25
                ' With a height of 4.25, M1 = 4.25 / 2.167 ≈ 1.9612 and M2 = 4.25 / 2.25 ≈ 1.8889.
                M1 = Alturatotal / (A1 + A2)
                M2 = Alturatotal / (A1 + A3)
                ' Definicoes.casa sets the number of decimal places, and the last argument turns
                ' off digit grouping.
                response = "Fator de 2.167*M | Módulo = " & FormatNumber(M1, Definicoes.casa, , , TriState.False) & System.Environment.NewLine
                response = response & "Fator de 2.250*M    | Módulo = " & FormatNumber(M2, Definicoes.casa, , , TriState.False) & System.Environment.NewLine
                TextBoxTT.Text = response
                TextBoxTT.ForeColor = Color.Blue
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats Button1's module estimates, rebuilds a diameter from the root diameter plus twice
    ''' the dedendum, scales it by the cosine of the helix angle, and divides by the tooth count.
    ''' The results go to TextBox6 and leave TextBoxTT unchanged.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim NumerodeDentes As Single
        Dim DiametroExterno, DiametroInterno, DD As Double
        Dim Alturatotal As Double
        Dim M1, M2, A1, A2, A3 As Double
        Dim response As String
        Dim Ah As Double
        Dim DIF1, DIF2, DIP1, DIP2 As Double
        Dim DiF1C, DiF2C As Double
        If Definicoes.serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
        Else
            If TextBox1.Text = "" Then
                MsgBox("Número de Dentes faltando")
            ElseIf TextBox2.Text = "" Then
                MsgBox("Diâmetro Externo faltando")
            ElseIf TextBox3.Text = "" Then
                MsgBox("Diâmetro Interno faltando")
            ElseIf TextBox4.Text = "" Then
                MsgBox("Ângulo de Hélice faltando")
            ElseIf Not IsNumeric(TextBox1.Text) Or Not IsNumeric(TextBox2.Text) Or Not IsNumeric(TextBox3.Text) Or Not IsNumeric(TextBox4.Text) Then
                MsgBox("Valor inválido")
            Else
                NumerodeDentes = TextBox1.Text
                DiametroExterno = TextBox2.Text
                DiametroInterno = TextBox3.Text

                Ah = TextBox4.Text
                ' The angle is typed in degrees, but Math.Cos expects radians.
                Ah = Ah * Math.PI / 180
                DD = DiametroExterno - DiametroInterno
                Alturatotal = DD / 2
                A1 = 1.0
                A2 = 1.167
                A3 = 1.25
                M1 = Alturatotal / (A1 + A2)
                M2 = Alturatotal / (A1 + A3)
                ' Continuing the Button1 example, 95.5 + 2 × 1.167 × 1.9612 ≈ 100.0775 and 95.5 +
                ' 2 × 1.25 × 1.8889 ≈ 100.2222.
                DIF1 = DiametroInterno + (A2 * M1 * 2)
                DIF2 = DiametroInterno + (A3 * M2 * 2)
                DIP1 = DIF1 * Math.Cos(Ah)
                DIP2 = DIF2 * Math.Cos(Ah)
                ' With 50 teeth and a 0° angle, this gives about 2.0016 and 2.0044. A tooth count
                ' of 0 passes validation, and this Double division then yields infinity instead of
                ' raising an exception.
                DiF1C = DIP1 / NumerodeDentes
                DiF2C = DIP2 / NumerodeDentes

                response = "Fator de 2.167*M | Módulo = " & FormatNumber(DiF1C, Definicoes.casa, , , TriState.False) & System.Environment.NewLine
                response = response & "Fator de 2.250*M    | Módulo = " & FormatNumber(DiF2C, Definicoes.casa, , , TriState.False) & System.Environment.NewLine

                TextBox6.Text = response
                TextBox6.ForeColor = Color.Blue
            End If
        End If
    End Sub


    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' The form is hidden rather than closed, so its inputs and results are still there if the
        ' same instance is shown again.
        Me.Visible = False
    End Sub

    Private Sub TextBoxTT_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxTT.TextChanged

    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Red marks both results as stale, because both buttons read this field.
        TextBoxTT.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub TextBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox1.DoubleClick
        If Definicoes.logonoff = 1 Then
            ' Each double-click appends a labelled line to the shared log string and copies the
            ' whole log into LOGRDC. The caret is then moved to the end and scrolled to, so the
            ' newest line is visible.
            Definicoes.logrd = Definicoes.logrd & "Número de dentes = " & TextBox1.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        TextBoxTT.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub TextBox2_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox2.DoubleClick
        If Definicoes.logonoff = 1 Then
            Definicoes.logrd = Definicoes.logrd & "Diâmetro Externo = " & TextBox2.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        TextBoxTT.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub TextBox3_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox3.DoubleClick
        If Definicoes.logonoff = 1 Then
            Definicoes.logrd = Definicoes.logrd & "Diâmetro Interno = " & TextBox3.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged
        ' Only TextBox6 is marked stale, because only Button3 uses the helix angle.
        TextBox6.ForeColor = Color.Red
    End Sub

    Private Sub TextBox4_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox4.DoubleClick
        If Definicoes.logonoff = 1 Then
            Definicoes.logrd = Definicoes.logrd & "Ângulo de Hélice = " & TextBox4.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBoxTT_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBoxTT.DoubleClick
        If Definicoes.logonoff = 1 Then
            Definicoes.logrd = Definicoes.logrd & "Módulos calculados diâmetros = " & TextBoxTT.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TextBox6.DoubleClick
        If Definicoes.logonoff = 1 Then
            Definicoes.logrd = Definicoes.logrd & "Módulos calculados ângulo de hélice = " & TextBox6.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = Definicoes.logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBoxTT_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBoxTT.MouseClick

    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Key codes 46 and 44 are the period and the comma. When pontodecimal is 1 the comma is
        ' let through, and otherwise the period is. Backspace always passes, and any other
        ' non-digit is swallowed. A second separator is not blocked here; IsNumeric catches it
        ' when the button is pressed.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then
            If Not Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then
            If Not Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then
            If Not Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub


    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' The tooth count accepts only digits and backspace, so it cannot be typed with a sign or
        ' a decimal separator.
        If Asc(e.KeyChar) = Keys.Back Then
            Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

End Class
