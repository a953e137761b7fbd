''' <summary>
''' Computes the involute of an angle typed in degrees (tangent minus the angle in radians) and
''' shows it in a second box, applying the shared theme colours on load. Keystrokes in the angle box
''' are filtered, and any edit clears the old result so it cannot stand beside a changed angle. When
''' logging is on, double-clicking either box appends its value to the shared log text.
''' </summary>
Public Class EvolventeANG

    Private Sub EvolventeANG_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        Me.Label1.ForeColor = Textocolor
        Me.Label2.ForeColor = Textocolor
        Me.Label3.ForeColor = Textocolor
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim angr As Double
        ' Pasted text bypasses the keystroke filter, so the text is still checked here.
        If Not IsNumeric(ANGTextBox2.Text) Then
            angr = 0
        Else
            angr = ANGTextBox2.Text
        End If
        ' An empty or non-numeric field becomes 0, so it gets the range message. 90 is excluded
        ' because the tangent diverges there.
        If angr <= 0 Or angr >= 90 Then
            MsgBox("Valor da evolvente deve ser maior que 0 e menor de 90")
        Else
            Dim ainv As Double
            ' For example, 20° is 0.349066 rad and tan is 0.363970, giving about 0.014904.
            ainv = Math.Tan(angr * Math.PI / 180) - angr * Math.PI / 180
            EvoTextBox1.Text = ainv
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles ANGTextBox2.TextChanged
        EvoTextBox1.Text = ""
    End Sub
    Private Sub ANGTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ANGTextBox2.KeyPress
        ' 46 is '.' and 44 is ','; the pontodecimal setting decides which separator is accepted.
        ' Backspace passes either way, and every other non-digit, including '-', is blocked.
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
        If Char.IsDigit(e.KeyChar) = False Then e.Handled = True
    End Sub

    Private Sub EvoTextBox1_TextChanged(sender As Object, e As EventArgs) Handles EvoTextBox1.TextChanged

    End Sub

    Private Sub ANGTextBox2_DoubleClick(sender As Object, e As EventArgs) Handles ANGTextBox2.DoubleClick
        If logonoff = 1 Then
            ' The whole accumulated log is rewritten into the log form's box, then it scrolls to
            ' the end.
            logrd = logrd + "Evolvente do Ângulo - Ângulo = " + ANGTextBox2.Text + Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub EvoTextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvoTextBox1.DoubleClick
        If logonoff = 1 Then
            ' If nothing has been computed yet, an empty value is logged.
            logrd = logrd + "Evolvente do Ângulo - Evolvente = " + EvoTextBox1.Text + Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
