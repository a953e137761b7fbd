''' <summary>
''' Computes the number of teeth to measure over from a tooth count N and an angle Alfa as m =
''' Alfa·N/180 + 1/2, rounded by its fractional part, and shows it in TextBox3. On load the inputs
''' come from Medida_sobre_dentes when transp19 is 1, and the result is computed at once; otherwise
''' they come from the globals Z1 and Alfa. Button2 is shown only when ligatransf is 1 and sends the
''' result back to Medida_sobre_dentes. Editing either input turns the result red until it is
''' recalculated and shown in blue again.
''' </summary>
Public Class Dentes_a_medir
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        If TextBox1.Text = "" Then
            MsgBox("Número de dentes da engrenagem faltando.")
            Exit Sub
        End If
        ' The text is converted implicitly; the KeyPress handler lets only digits and backspace
        ' into this box.
        Dim N As Double = TextBox1.Text
        If TextBox2.Text = "" Then
            MsgBox("Ângulo de pressão faltando.")
            Exit Sub
        End If
        If Not IsNumeric(TextBox2.Text) Then
            MsgBox("Ângulo de pressão inválido.")
            Exit Sub
        End If
        Dim Alfa As Double = TextBox2.Text
        ' Worked example: with N = 30 and Alfa = 20, 20·30/180 + 0.5 = 3.833. The fraction 0.833
        ' is at least 0.5, so m becomes 4.
        Dim m As Single = Alfa * N / 180 + 1 / 2
        If (m - Int(m)) >= 1 / 2 Then
            m = Int(m) + 1
        Else
            m = Int(m)
        End If
        TextBox3.Text = m
        TextBox3.ForeColor = Color.Blue
    End Sub

    Private Sub Dentes_a_medir_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clearing ligatransf on close means the next load hides Button2 unless the caller sets
        ' the flag to 1 again.
        ligatransf = 0
    End Sub

    Private Sub Dentes_a_medir_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        If ligatransf = 1 Then
            Button2.Visible = True
        Else
            Button2.Visible = False
        End If
        ' The flag 1 means the form was opened from Medida_sobre_dentes: its TextBox3 supplies the
        ' tooth count and its TextBox2 the angle.
        If transp19 = 1 Then
            TextBox1.Text = Medida_sobre_dentes.TextBox3.Text
            TextBox2.Text = Medida_sobre_dentes.TextBox2.Text
        Else
            TextBox1.Text = Z1
            TextBox2.Text = Alfa
        End If
        If transp19 = 1 Then
            ' This uses the same rounding as Button1_Click, on the values just copied from
            ' Medida_sobre_dentes.
            Dim m As Single = TextBox2.Text * TextBox1.Text / 180 + 1 / 2
            If (m - Int(m)) >= 1 / 2 Then
                m = Int(m) + 1
            Else
                m = Int(m)
                End If
            TextBox3.Text = m
            TextBox3.ForeColor = Color.Blue
            ' Resetting the flag makes later loads use Z1 and Alfa again, without computing a
            ' result.
            transp19 = 0
        End If
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' This writes the current TextBox3 text back, even if it is red because an input changed
        ' after the last calculation.
        Medida_sobre_dentes.TextBox5.Text = TextBox3.Text
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        ' Red marks the result as stale; Button1_Click sets it back to blue.
        TextBox3.ForeColor = Color.Red
    End Sub

    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Codes 46 (.), 44 (,) and 8 (backspace) are checked against pontodecimal. When it is not
        ' 1, only '.' passes; when it is 1, only ','. Backspace passes in both cases, and every
        ' other non-digit is blocked.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then
                Return
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then
                Return
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox3.ForeColor = Color.Red
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        If Asc(e.KeyChar) = 8 Then
            Return
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox1.DoubleClick
        If logonoff = 1 Then
            ' When logonoff is 1, the labelled value is appended to the global logrd text and
            ' copied to LOGONOFFFORM.LOGRDC. The caret is moved to the end so the newest line
            ' stays visible.
            logrd = logrd & "Dentes a medir - Núm. dentes da engrenagem = " & TextBox1.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox2_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Dentes a medir - Ângulo de pressão = " & TextBox2.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub
    Private Sub TextBox3_DoubleClick(sender As Object, e As System.EventArgs) Handles TextBox3.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Dentes a medir - Núm Dentes a medir = " & TextBox3.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
