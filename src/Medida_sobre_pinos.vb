' Computes the dimension over two pins for an external gear, or between two pins for an internal
' gear, from the module, pressure angle, helix angle, tooth count, correction factor X and pin
' diameter typed into the form. Load fills most fields from shared values, and the KeyPress
' handlers filter keystrokes. Every TextChanged handler turns the result red so a stale value
' stands out until Button1 recomputes it and turns it blue. Button1 builds a target value from
' involute terms, passes it to the shared solver through ENVSM and reads the solved angle back
' from CENCSM. When logging is on, double-clicking a field appends its value to a shared log.
Imports System.Math

Public Class Medida_sobre_pinos
    ''' <summary>
    ''' Reads all six fields and picks the external or internal formula from the radio buttons. If
    ''' neither button is checked, mrodadenteada keeps its default 0, and that 0 is what gets shown.
    ''' VB names are case-insensitive, so the locals alfa, beta, Z1 and X1 shadow shared values of
    ''' the same names, and nothing computed here is written back to them.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        Dim efp As Double
        Dim m, alfa, beta, Z1, X1, mrodadenteada, dpino, f, cc, rc, nup As Double
        ' Empty fields, then text that is not a number, are refused before the conversions below.
        If Mlocalc.Text = "" Then
            MsgBox("Módulo está faltando.")
            Exit Sub
        End If

        If alfalocalc.Text = "" Then
            MsgBox("Ângulo de Pressão está faltando.")
            Exit Sub
        End If

        If betalocalc.Text = "" Then
            MsgBox("Ângulo de Hélice está faltando.")
            Exit Sub
        End If

        If zlocalc.Text = "" Then
            MsgBox("Número de dentes da engrenagem está faltando.")
            Exit Sub
        End If

        If xlocalc.Text = "" Then
            MsgBox("Fator de correção X está faltando.")
            Exit Sub
        End If

        If dpinolocalc.Text = "" Then
            MsgBox("Diâmetro do pino está faltando.")
            Exit Sub
        End If

        If Not IsNumeric(Mlocalc.Text) Or Not IsNumeric(alfalocalc.Text) Or Not IsNumeric(betalocalc.Text) Or Not IsNumeric(zlocalc.Text) Or Not IsNumeric(xlocalc.Text) Or Not IsNumeric(dpinolocalc.Text) Then
            MsgBox("Valor inválido")
            Exit Sub
        End If
        Dim a1i, a4i, dfi, rfi, alfatti, bi, gi, ce As Double

        ' These are implicit String-to-Double conversions using the current culture. Text that is
        ' not a number is refused above.
        m = Mlocalc.Text
        beta = betalocalc.Text
        alfa = alfalocalc.Text
        dpino = dpinolocalc.Text
        Z1 = zlocalc.Text
        X1 = xlocalc.Text
        Dim alfar, betar, tetaap As Double

        ' Degrees to radians; alfa = 20 gives alfar ≈ 0.349066.
        alfar = alfa * 3.141592653589793 / 180

        betar = beta * 3.141592653589793 / 180
        ' Transverse pressure angle from the normal one, atan(tan α / cos β); with beta = 0 it
        ' equals alfar.
        alfatti = Atan(Tan(alfar) / Cos(betar))
        ' Involute function tan(a) − a of the transverse angle; for 20° this is about 0.363970 −
        ' 0.349066 = 0.014904.
        ce = Tan(alfatti) - alfatti
        ' A positive X1 enlarges this term and a negative one shrinks it; with m = 2 and X1 = 0 it
        ' is π ≈ 3.1416.
        dfi = m * (1.5707963267948966 + 2 * X1 * Tan(alfar))
        ' With m = 2, Z1 = 24 and beta = 0 this is 48, and a1i below is 48 · 0.939693 ≈ 45.105.
        ' Both branches build their final size from a1i.
        rfi = m * Z1 / Cos(betar)
        a1i = rfi * Cos(alfatti)

        If RadioButton1.Checked = True Then
            'roda dentada externa
            f = ce + (dpino / (m * Z1 * Cos(alfar))) + (dfi / (m * Z1)) - (3.141592653589793 / Z1)
            ' The solver takes its input from the shared ENVSM and leaves its result in CENCSM, so
            ' ENVSM must be set before the call and CENCSM read only after it.
            ENVSM = f
            newtonRaph_V1.NewtonRaphson_1()
            cc = CENCSM
            ' Even tooth-count test. Z1 = 24 gives 12 = 12, so nup is 1. Z1 = 25 gives 12.5 ≠ 12,
            ' so nup = cos(90°/25) = cos(3.6°) ≈ 0.99803, which shortens the span.
            If (Z1 / 2 = Int(Z1 / 2)) Then
                nup = 1
            Else
                nup = Cos(90 / Z1 * 3.141592653589793 / 180)
            End If
            ' m·Z1/cos β times cos(alfatti) is a1i, so this equals a1i / cos(cc) · nup plus one
            ' pin diameter. That is the same span as a4i in the internal branch, but with the pin
            ' added instead of subtracted.
            mrodadenteada = m * Z1 / Cos(betar) * (Cos(alfatti) / Cos(cc)) * nup + dpino
        End If

        If RadioButton2.Checked = True Then
            'roda dentada interna
            rc = rfi * 3.141592653589793 / Tan(betar)
            tetaap = Atan(a1i * 3.141592653589793 / rc)
            bi = dpino / Cos(tetaap)
            gi = dfi / (m * Z1)
            efp = bi / a1i
            ' Using the external example's inputs with beta = 0: gi = 0.065450 and efp = 3.5 /
            ' 45.105 ≈ 0.077597, so f ≈ 0.065450 + 0.014904 − 0.077597 = 0.002757.
            f = gi + ce - efp
            ENVSM = f
            ' Same order as the external branch: ENVSM is set first, and CENCSM is read only after
            ' the call.
            newtonRaph_V1.NewtonRaphson_1()
            cc = CENCSM
            a4i = a1i / Cos(cc)
            If (Z1 / 2 = Int(Z1 / 2)) Then
                nup = 1
            Else
                nup = Cos(90 / Z1 * 3.141592653589793 / 180)
            End If
            ' The pin diameter is subtracted, giving the size between pins rather than over them.
            mrodadenteada = a4i * nup - dpino
        End If
        ' When serial is "DEMO" the result box is not updated and keeps its previous text, yet the
        ' color below still turns blue.
        If serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
        Else
            ' casa sets the number of decimal places; TriState.False in the GroupDigits position
            ' leaves out thousands separators.
            mmlocalc.Text = FormatNumber(mrodadenteada, casa, , , TriState.False)
        End If
        ' Blue marks the shown value as computed from the current inputs; every TextChanged
        ' handler and the mode switch reset it to red.
        mmlocalc.ForeColor = System.Drawing.Color.Blue
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ligatransf = 1
        Diametro_do_pino.Visible = True
    End Sub

    Private Sub Medida_sobre_pinos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Prefills five inputs from shared values. The pin diameter is left for the user to type,
        ' and Button1 refuses it while it is empty.
        Mlocalc.Text = Mn
        alfalocalc.Text = Alfa
        betalocalc.Text = Beta
        zlocalc.Text = Z1
        xlocalc.Text = X1

        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor

        GroupBox1.ForeColor = Textocolor
        RadioButton1.ForeColor = Textocolor
        RadioButton2.ForeColor = Textocolor


    End Sub

    Private Sub zlocalc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles zlocalc.KeyPress
        ' Backspace (8) passes. Any other non-digit, including a decimal separator or minus, is
        ' dropped, so the tooth count is typed as a whole number.
        If Asc(e.KeyChar) = 8 Then Exit Sub

        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True

    End Sub

    Private Sub zlocalc_TextChanged(sender As Object, e As System.EventArgs) Handles zlocalc.TextChanged
        ' An edit to any input means the shown result no longer matches, hence red.
        mmlocalc.ForeColor = System.Drawing.Color.Red

    End Sub

    Private Sub Mlocalc_TextChanged(sender As Object, e As System.EventArgs) Handles Mlocalc.TextChanged
        mmlocalc.ForeColor = System.Drawing.Color.Red

    End Sub

    Private Sub Mlocalc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Mlocalc.KeyPress
        ' When pontodecimal = 1 the comma (44) is let through, otherwise the period (46).
        ' Backspace (8) passes in both modes because it appears in both tests.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Not pontodecimal = 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True

    End Sub

    Private Sub alfalocalc_TextChanged(sender As Object, e As System.EventArgs) Handles alfalocalc.TextChanged
        mmlocalc.ForeColor = System.Drawing.Color.Red

    End Sub

    ''' <summary>
    ''' Same separator filter as Mlocalc_KeyPress.
    ''' </summary>
    Private Sub alfalocalc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles alfalocalc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Not pontodecimal = 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub betalocalc_TextChanged(sender As Object, e As System.EventArgs) Handles betalocalc.TextChanged
        mmlocalc.ForeColor = System.Drawing.Color.Red

    End Sub

    Private Sub betalocalc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles betalocalc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Not pontodecimal = 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True

    End Sub

    Private Sub xlocalc_TextChanged(sender As Object, e As System.EventArgs) Handles xlocalc.TextChanged
        mmlocalc.ForeColor = System.Drawing.Color.Red
    End Sub

    Private Sub xlocalc_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles xlocalc.KeyPress
        ' Unlike the other fields, the minus sign (45) appears in both tests, so it passes in
        ' either decimal mode and X can be entered as negative.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If Not pontodecimal = 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If pontodecimal = 1 Then Exit Sub
        End If

        If Not Char.IsDigit(e.KeyChar) Then e.Handled = True

    End Sub

    Private Sub Mlocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles Mlocalc.DoubleClick
        ' The field's value is appended to the shared logrd text, and the whole text is copied
        ' into LOGRDC. The caret then moves to the end so ScrollToCaret brings the newest line
        ' into view. The other DoubleClick handlers follow this pattern with their own labels.
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Módulo = " + Mlocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub alfalocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles alfalocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Ângulo de Pressão = " + alfalocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub betalocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles betalocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Ângulo de Hélice = " + betalocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub zlocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles zlocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Núm. de dentes da engrenagem = " + zlocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub xlocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles xlocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Fator de correção X = " + xlocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub dpinolocalc_TextChanged(sender As Object, e As System.EventArgs) Handles dpinolocalc.TextChanged
        mmlocalc.ForeColor = System.Drawing.Color.Red

    End Sub

    Private Sub dpinolocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles dpinolocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Diâmetro do pino = " + dpinolocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub mmlocalc_TextChanged(sender As Object, e As System.EventArgs) Handles mmlocalc.TextChanged

    End Sub

    Private Sub mmlocalc_DoubleClick(sender As Object, e As System.EventArgs) Handles mmlocalc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd + "Medida sobre Pinos - Medida sobre pinos calculada = " + mmlocalc.Text + System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' RadioButton2's own handler is empty, so the mode switch is handled here. When checking
        ' RadioButton2 clears RadioButton1, this handler runs the Else branch, swapping the label
        ' and picture and marking the result stale.
        If RadioButton1.Checked = True Then
            Label7.Text = "Medida Sobre Pinos"
            PictureBox1.Visible = True
            PictureBox2.Visible = False
            mmlocalc.ForeColor = System.Drawing.Color.Red

        Else
            Label7.Text = "Medida Entre Pinos"
            PictureBox1.Visible = False
            PictureBox2.Visible = True
            mmlocalc.ForeColor = System.Drawing.Color.Red

        End If

    End Sub
End Class
