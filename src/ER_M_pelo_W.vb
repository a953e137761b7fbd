''' <summary>
''' Works out a gear's module from two measurements taken over consecutive numbers of teeth. Button3
''' suggests how many teeth to span from the tooth count and pressure angle, and sets the second
''' count to one less; leaving TextBox3 after editing it updates the second count again. Button1
''' checks all inputs, divides the difference of the two measurements by π·cos(pressure angle), and
''' also lists the module for five fixed pressure angles. Result boxes turn red when the tooth count
''' or angle text changes and blue after a calculation, and double-clicking a field appends it to
''' the shared logrd text when logonoff is 1.
''' </summary>
Public Class ER_M_pelo_W

    ''' <summary>
    ''' The shared fundocolor and Textocolor values are read only here, so they take effect when the
    ''' form loads.
    ''' </summary>
    Private Sub ER_M_pelo_W_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackColor = fundocolor                       'Cor de fundo
        Label1.ForeColor = Textocolor                   'Cor da fonte
        Label5.ForeColor = Textocolor                   'Cor da fonte
        Label2.ForeColor = Textocolor                   'Cor da fonte
        Label3.ForeColor = Textocolor                   'Cor da fonte
        Label4.ForeColor = Textocolor                   'Cor da fonte
        Label6.ForeColor = Textocolor                   'Cor da fonte
        Label7.ForeColor = Textocolor                   'Cor da fonte
        Label8.ForeColor = Textocolor                   'Cor da fonte
        Label9.ForeColor = Textocolor                   'Cor da fonte
    End Sub

    ''' <summary>
    ''' Suggests the two tooth counts to measure over, writing TextBox3 and TextBox8, which Button1
    ''' later reads.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If TextBox1.Text = "" Then
            MsgBox("Número de dentes faltando.")
            Exit Sub
        End If

        ' TextBox1 gets no IsNumeric check here; the implicit text-to-Double conversion relies on
        ' its KeyPress filter letting only digits and backspace in.
        Dim Z As Double = TextBox1.Text       'Número de dentes

        If TextBox2.Text = "" Then
            MsgBox("Ângulo de pressão faltando.")
            Exit Sub
        End If

        If Not IsNumeric(TextBox2.Text) Then
            MsgBox("Ângulo de pressão inválido.")
            Exit Sub
        End If

        Dim AP As Double = TextBox2.Text      'Ângulo de pressão

        Dim n2 As Single

        ' Adding 0.5 before the half-up rounding below makes the result Int(AP*Z/180) + 1.
        ' Example: Z = 30 and AP = 20 gives 3.33 + 0.5 = 3.83, which rounds to 4, so TextBox8 gets
        ' 3. Z = 20 and AP = 20 gives 2.72, which rounds to 3, and the second count is 2.
        Dim contador As Single = (AP * Z / 180) + 0.5

        ' Int rounds down, so the fraction lies in [0, 1); a fraction of exactly 0.5 goes up.
        If contador - Int(contador) >= 0.5 Then
            contador = Int(contador) + 1
        Else
            contador = Int(contador)
        End If

        ' The second measurement is always over one tooth fewer, so the two spans differ by one
        ' base pitch, which the module formula in Button1 depends on.
        n2 = contador - 1

        TextBox3.Text = CStr(contador)
        TextBox8.Text = CStr(n2)
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    ''' <summary>
    ''' Lets the user override the suggested count. When TextBox3 loses focus with text in it,
    ''' TextBox8 is reset to that count minus one; an empty box leaves TextBox8 as it was.
    ''' </summary>
    Private Sub TextBox3_LostFocus(sender As Object, e As EventArgs) Handles TextBox3.LostFocus

        If TextBox3.Text = "" Then Exit Sub

        Dim n2 As Single
        Dim n1 As Single = CType(TextBox3.Text, Single)      'Número de dentes
        n2 = n1 - 1

        TextBox8.Text = CStr(n2)
    End Sub
    ''' <summary>
    ''' Checks run in order, and the first one that fails shows its message and exits, so the result
    ''' boxes keep their previous text and colour.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The DEMO serial blocks the calculation before any input is checked.
        If serial = "DEMO" Then                         'Serial Key da versão DEMO
            MsgBox("Você precisa comprar a licença para usar essa função")
            Exit Sub
        End If

        If TextBox1.Text = "" Then
            MsgBox("Número de dentes faltando.")
            Exit Sub
        End If

        If TextBox2.Text = "" Then
            MsgBox("Ângulo de pressão faltando.")
            Exit Sub
        End If

        If TextBox3.Text = "" Then
            MsgBox("Dentes a medir faltando")
            Exit Sub
        End If

        If TextBox6.Text = "" Then
            MsgBox("Medidas sobre " & TextBox3.Text & " dentes faltando")
            Exit Sub
        End If

        If TextBox7.Text = "" Then
            MsgBox("Medidas sobre " & TextBox8.Text & " dentes faltando")
            Exit Sub
        End If

            If Not IsNumeric(TextBox2.Text) Then
                MsgBox("Ângulo de pressão inválido.")
                Exit Sub
            End If

            ' Only TextBox2, 6 and 7 get IsNumeric checks; TextBox1 and TextBox3 rely on their
            ' digit-only KeyPress filters.
            If Not IsNumeric(TextBox6.Text) Or Not IsNumeric(TextBox7.Text) Then
                MsgBox("Medida sobre dentes inválida.")
                Exit Sub
            End If

            Dim MS1 As Double = TextBox6.Text
            Dim MS2 As Double = TextBox7.Text

            ' Equal measurements pass this check and give a module of zero.
            If MS1 < MS2 Then
                MsgBox("Medida sobre dentes 2 não pode ser maior que a 1")
                Exit Sub
            End If

            Dim Ms As Double

        ' Ms is the span over n1 teeth minus the span over one tooth fewer.
        Ms = MS1 - MS2

        Dim Z As Double = TextBox1.Text       'Número de dentes
        Dim AP As Double = TextBox2.Text      'Ângulo de pressão
        Dim n1 As Single = TextBox3.Text      'Número de dentes
        Dim n2 As Single = TextBox8.Text

        ' Module = Ms / (π·cos AP), with AP converted from degrees to radians. Example: MS1 =
        ' 21.58, MS2 = 15.68 and AP = 20 give Ms = 5.90 and π·cos 20° ≈ 2.952, so MC ≈ 2.00.
        Dim MC As Double

        'Equaçáo Módulo calculado

        MC = Ms / (Math.PI * Math.Cos(AP * Math.PI / 180))

        ' casa sets the number of decimal places, and the fifth argument, TriState.False, turns
        ' off digit grouping; the decimal separator follows the current culture.
        TextBoxMC.Text = FormatNumber(MC, casa, , , TriState.False)

        'Módulos calculados
        Dim AP1 As Double = 14.5 * Math.PI / 180
        Dim AP2 As Double = 20 * Math.PI / 180
        Dim AP3 As Double = 22.5 * Math.PI / 180
        Dim AP4 As Double = 25 * Math.PI / 180
        Dim AP5 As Double = 30 * Math.PI / 180

        ' These rows ignore the entered angle and always use the same five angles. With Ms = 5.90,
        ' the 14.5° row gives about 1.94 and the 20° row about 2.00.
        Dim MC1 As Double, MC2 As Double, MC3 As Double, MC4 As Double, MC5 As Double
        'Equaçáo Módulo calculado

        MC1 = Ms / (Math.PI * Math.Cos(AP1))
        MC2 = Ms / (Math.PI * Math.Cos(AP2))
        MC3 = Ms / (Math.PI * Math.Cos(AP3))
        MC4 = Ms / (Math.PI * Math.Cos(AP4))
        MC5 = Ms / (Math.PI * Math.Cos(AP5))

        Dim TEXTO As String

        TEXTO = "Ângulo de pressão 14,5 | Módulo = " & FormatNumber(MC1, casa, , , TriState.False) & Environment.NewLine

        TEXTO = TEXTO & "Ângulo de pressão 20    | Módulo = " & FormatNumber(MC2, casa, , , TriState.False) & Environment.NewLine
        TEXTO = TEXTO & "Ângulo de pressão 22.5 | Módulo = " & FormatNumber(MC3, casa, , , TriState.False) & Environment.NewLine
        TEXTO = TEXTO & "Ângulo de pressão 25    | Módulo = " & FormatNumber(MC4, casa, , , TriState.False) & Environment.NewLine
        TEXTO = TEXTO & "Ângulo de pressão 30    | Módulo = " & FormatNumber(MC5, casa, , , TriState.False) & Environment.NewLine

        TextBoxTT.Text = TEXTO

            ' Blue marks the results as matching the inputs. Edits to TextBox1 or TextBox2 turn
            ' them back to red; edits to TextBox3, 6 and 7 do not.
            TextBoxMC.ForeColor = Color.Blue
            TextBoxTT.ForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Only hides the form, so the values in its fields stay in place if the same instance is shown
    ''' again.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Red flags the shown modules as stale once the tooth count text changes.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        TextBoxMC.ForeColor = Color.Red
        TextBoxTT.ForeColor = Color.Red

    End Sub

    ''' <summary>
    ''' When logonoff is 1, appends a labelled line to the shared logrd text and copies the whole
    ''' log into LOGONOFFFORM.LOGRDC. It then moves the caret to the end and scrolls so the newest
    ''' line is visible. The other DoubleClick handlers repeat this with their own label.
    ''' </summary>
    Private Sub TextBox1_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Número de dentes = " & TextBox1.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()

        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        TextBoxMC.ForeColor = Color.Red
        TextBoxTT.ForeColor = Color.Red
    End Sub

    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Ângulo de pressão = " & TextBox2.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()

        End If
    End Sub

    Private Sub TextBoxMC_TextChanged(sender As Object, e As EventArgs) Handles TextBoxMC.TextChanged

    End Sub

    Private Sub TextBoxMC_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxMC.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Módulo calculado = " & TextBoxMC.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBoxTT_TextChanged(sender As Object, e As EventArgs) Handles TextBoxTT.TextChanged

    End Sub

    Private Sub TextBoxTT_DoubleClick(sender As Object, e As EventArgs) Handles TextBoxTT.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Módulos calculados = " & TextBoxTT.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub

    Private Sub TextBox6_DoubleClick(sender As Object, e As EventArgs) Handles TextBox6.DoubleClick
        If logonoff = 1 Then
            ' The label takes the current TextBox3 count, so it shows that box's value at the time
            ' of the double-click.
            logrd = logrd & "Medida sobre " & TextBox3.Text & " dentes = " & TextBox6.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged

    End Sub

    Private Sub TextBox7_DoubleClick(sender As Object, e As EventArgs) Handles TextBox7.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Medida sobre " & TextBox8.Text & " dentes = " & TextBox7.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Lets only digits and backspace (code 8) through; setting Handled drops any other key.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress

        If Asc(e.KeyChar) = 8 Then Exit Sub

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Backspace gets through either branch. A period (46) is accepted only when pontodecimal is
    ''' not 1, and a comma (44) only when it is 1; any other non-digit is dropped.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then Exit Sub
        End If

        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        'Se no digitado não é um dígito então não aceite a tecla
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as TextBox1, so the count cannot take a decimal separator.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        If Asc(e.KeyChar) = 8 Then Exit Sub

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same separator rule as TextBox2, driven by pontodecimal.
    ''' </summary>
    Private Sub TextBox6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox6.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then Exit Sub
        End If

        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        'Se no digitado não é um dígito então não aceite a tecla
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same separator rule as TextBox2, driven by pontodecimal.
    ''' </summary>
    Private Sub TextBox7_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox7.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then Exit Sub
        End If

        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        'Se no digitado não é um dígito então não aceite a tecla
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_SizeChanged(sender As Object, e As EventArgs) Handles TextBox1.SizeChanged

    End Sub

    Private Sub TextBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseMove

    End Sub

End Class
