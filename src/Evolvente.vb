''' <summary>
''' Windows form that computes the involute function of an angle, tan α − α, with α typed in degrees
''' and converted to radians. On load, the two text boxes show the shared values alfa and evoalfa.
''' Button2 recomputes the result into the shared evoalfacalc. The angle box filters keystrokes, and
''' double-clicking either box appends its value to the shared log text when logging is on.
''' </summary>
Public Class Evolvente

    Private Sub Evolvente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AngTextBox1.Text = alfa
        TextBox2.Text = evoalfa
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AngTextBox1.LostFocus
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngTextBox1.TextChanged


    End Sub

    Private Sub TextBox1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AngTextBox1.Validated
        
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Non-numeric input leaves the previous result unchanged.
        If Not IsNumeric(AngTextBox1.Text) Then Exit Sub
        alfacalc = AngTextBox1.Text
        alfacalcrad = alfacalc * Math.PI / 180
        ' Example: 20° gives 0.349066 rad, tan 0.363970, so the involute is 0.014904.
        evoalfacalc = Math.Tan(alfacalcrad) - alfacalcrad
        TextBox2.Text = evoalfacalc
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Clicking the label restores the shared background colour.
        Me.BackColor = fundocolor
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AngTextBox1.KeyPress
        ' Keys.Delete has code 46, the '.' character, so this accepts '.' and backspace only when
        ' pontodecimal is not 1.
        If Asc(e.KeyChar) = Keys.Delete Or Asc(e.KeyChar) = Keys.Back Then
            If pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        ' When pontodecimal is 1, ',' and backspace are accepted instead.
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then
            If pontodecimal <> 1 Then
            Else
                Exit Sub
            End If
        End If
        ' Any other non-digit is suppressed.
        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub


    Private Sub AngTextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AngTextBox1.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Cálculo da Evolvente - Ângulo = " + AngTextBox1.Text + Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Moving the caret to the end and scrolling keeps the newest log entry visible.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Cálculo da Evolvente - Valor da Evolvente = " + TextBox2.Text + Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
