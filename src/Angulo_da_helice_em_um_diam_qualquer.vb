''' <summary>
''' Computes the helix angle at any diameter from a reference diameter and its helix angle. The lead
''' is π·DP/tan(Betarad), and the angle at a diameter D is atan(π·D/lead), shown in decimal degrees
''' and as degrees, minutes and seconds. RadioButton1 selects the DP1, DE1, DI1 and DB1 values and
''' RadioButton2 the DP2, DE2, DI2 and DB2 values; all of these, plus Betarad, Beta, the theme
''' colors and the log state, are shared values read from outside the form. Load computes once, and
''' Button1 recomputes for the typed diameter. Editing the diameter or switching sets turns the
''' results red until Button1 repaints them blue.
''' </summary>
Public Class Angulo_da_helice_em_um_diam_qualquer

    ''' <summary>
    ''' Restores the visibility of the inputs and Button1, undoing the hiding Load applies when Beta
    ''' is zero, then hides the form. Load does not run again when a hidden form is reshown, so this
    ''' reset is what the next showing gets.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Label6.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        Button1.Visible = True
        Visible = False
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking RadioButton1, so any switch between sets runs it. It
    ''' reloads the diameter box with the chosen set's reference diameter and TextBox3 with that
    ''' set's lead, then paints the results red.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Dim casaint As Integer
        ' TextBox10 is converted implicitly to Integer; empty or non-numeric text throws here
        ' before anything is updated.
        casaint = TextBox10.Text

        If RadioButton1.Checked = True Then

            TextBox1.Text = FormatNumber(DP1, casaint, , , TriState.False)
            ' Lead of the helix. Example: DP1 = 100 and a 20° helix (tan ≈ 0.364) give PP ≈ 314.16
            ' / 0.364 ≈ 863.
            Dim PP As Double = (DP1 * Math.PI) / Math.Tan(Betarad)
            TextBox3.Text = FormatNumber(PP, casa, , , TriState.False)

        End If
        If RadioButton2.Checked = True Then

            TextBox1.Text = FormatNumber(DP2, casa, , , TriState.False)
            Dim PP As Double = (DP2 * Math.PI) / Math.Tan(Betarad)
            TextBox3.Text = FormatNumber(PP, casa, , , TriState.False)

        End If

        ' Red marks the angle boxes as no longer matching the inputs; Button1_Click turns them
        ' blue after recalculating.
        TextBox4.ForeColor = Color.Red
        TextBox5.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
        TextBox7.ForeColor = Color.Red
        TextBox8.ForeColor = Color.Red
        TextBox9.ForeColor = Color.Red

        TextBox2.ForeColor = Color.Red
        TextBox11.ForeColor = Color.Red


    End Sub

    ''' <summary>
    ''' Recalculates the angle at the diameter typed in TextBox1, using the selected set's lead, and
    ''' also the angles at that set's DE, DI and DB diameters. Each angle goes to one box as a
    ''' decimal and to another as degrees, minutes and seconds.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ANG, ANG_radianos, DIAMETRO, PASSO As Double
        Dim PP As Double

        Dim ANG_DE As Double
        Dim ANG_DE_radianos As Double
        Dim ANG_DI As Double
        Dim ANG_DI_radianos As Double
        Dim ANG_DB As Double
        Dim ANG_DB_radianos As Double
        Dim G, M, S As Double

        Dim casaint As Integer
        casaint = TextBox10.Text
        ' An empty diameter stops here with a message; other non-numeric text is not checked and
        ' fails at the conversion below.
        If TextBox1.Text = "" Then
            MsgBox("Falta entrar o valor do diâmetro.")
            Exit Sub

        End If
        DIAMETRO = TextBox1.Text
        ' A single double-quote character, used as the seconds mark after the seconds value.
        Dim graus As String = """"

        If RadioButton1.Checked = True Then
            ' Rewriting TextBox1 fires TextBox1_TextChanged, which paints the results red. The
            ' blue painting at the end of this handler must stay after this step, or fresh results
            ' would show as stale. Group digits is off, so the text still converts back to a
            ' number.
            TextBox1.Text = FormatNumber(TextBox1.Text, casaint, , , TriState.False)
            PP = (DP1 * Math.PI) / Math.Tan(Betarad)
            ' The tangent of the angle scales with diameter, because atan(π·D/PP) equals atan(tan
            ' β · D/DP1). Example: DP1 = 100, β = 20° and D = 50 give atan(0.182) ≈ 10.31°.
            ANG_radianos = Math.Atan((DIAMETRO * Math.PI) / PP)
            ANG = (ANG_radianos * 180) / Math.PI
            ' DecTOgms works through shared state: ANGdecimal must be set before the call, and
            ' GMStxt is read after it.
            ANGdecimal = ANG
            Call DecTOgms()
            TextBox11.Text = GMStxt
            TextBox2.Text = FormatNumber(ANG, casaint, , , TriState.False)


            ANG_DE_radianos = Math.Atan((DE1 * Math.PI) / PP)
            ANG_DE = (ANG_DE_radianos * 180) / Math.PI
            TextBox6.Text = FormatNumber(ANG_DE, casaint, , , TriState.False)
            ' Int floors, so minutes and seconds are truncated, not rounded. For example, 10.3145°
            ' gives G = 10, M = Int(18.87) = 18 and S = Int(52.2) = 52, shown as 10°18'52".
            G = Int(ANG_DE)

            M = Int((ANG_DE - G) * 60)

            S = Int((((ANG_DE - G) * 60) - M) * 60)

            TextBox9.Text = G & "°" & M & "'" & S & graus

            ' Same formula at DI1; the results go to TextBox4 and TextBox7.
            ANG_DI_radianos = Math.Atan((DI1 * Math.PI) / PP)
            ANG_DI = (ANG_DI_radianos * 180) / Math.PI
            TextBox4.Text = FormatNumber(ANG_DI, casaint, , , TriState.False)

            G = Int(ANG_DI)

            M = Int((ANG_DI - G) * 60)

            S = Int((((ANG_DI - G) * 60) - M) * 60)
            TextBox7.Text = G & "°" & M & "'" & S & graus

            ' Same formula at DB1; the results go to TextBox5 and TextBox8.
            ANG_DB_radianos = Math.Atan((DB1 * Math.PI) / PP)
            ANG_DB = (ANG_DB_radianos * 180) / Math.PI
            TextBox5.Text = FormatNumber(ANG_DB, casaint, , , TriState.False)
            G = Int(ANG_DB)

            M = Int((ANG_DB - G) * 60)

            S = Int((((ANG_DB - G) * 60) - M) * 60)
            TextBox8.Text = G & "°" & M & "'" & S & graus

        End If


        ' Mirrors the first set, except that the main angle's degrees, minutes and seconds text is
        ' built inline rather than through DecTOgms.
        If RadioButton2.Checked = True Then
            TextBox1.Text = FormatNumber(TextBox1.Text, casaint, , , TriState.False)

            PP = (DP2 * Math.PI) / Math.Tan(Betarad)

            ANG_radianos = Math.Atan((DIAMETRO * Math.PI) / PP)
            ANG = (ANG_radianos * 180) / Math.PI
            G = Int(ANG)

            M = Int((ANG - G) * 60)

            S = Int((((ANG - G) * 60) - M) * 60)
            TextBox11.Text = G & "°" & M & "'" & S & graus
            TextBox2.Text = FormatNumber(ANG, casaint, , , TriState.False)


            ANG_DE_radianos = Math.Atan((DE2 * Math.PI) / PP)
            ANG_DE = (ANG_DE_radianos * 180) / Math.PI
            TextBox6.Text = FormatNumber(ANG_DE, casaint, , , TriState.False)
            G = Int(ANG_DE)

            M = Int((ANG_DE - G) * 60)

            S = Int((((ANG_DE - G) * 60) - M) * 60)

            TextBox9.Text = G & "°" & M & "'" & S & graus

            ANG_DI_radianos = Math.Atan((DI2 * Math.PI) / PP)
            ANG_DI = (ANG_DI_radianos * 180) / Math.PI
            TextBox4.Text = FormatNumber(ANG_DI, casaint, , , TriState.False)
            G = Int(ANG_DI)

            M = Int((ANG_DI - G) * 60)

            S = Int((((ANG_DI - G) * 60) - M) * 60)
            TextBox7.Text = G & "°" & M & "'" & S & graus
            ANG_DB_radianos = Math.Atan((DB2 * Math.PI) / PP)
            ANG_DB = (ANG_DB_radianos * 180) / Math.PI
            TextBox5.Text = FormatNumber(ANG_DB, casaint, , , TriState.False)
            G = Int(ANG_DB)

            M = Int((ANG_DB - G) * 60)

            S = Int((((ANG_DB - G) * 60) - M) * 60)
            TextBox8.Text = G & "°" & M & "'" & S & graus
        End If
        ' Blue marks the results as matching the current inputs.
        TextBox4.ForeColor = Color.Blue
        TextBox5.ForeColor = Color.Blue
        TextBox6.ForeColor = Color.Blue
        TextBox7.ForeColor = Color.Blue
        TextBox8.ForeColor = Color.Blue
        TextBox9.ForeColor = Color.Blue

        TextBox2.ForeColor = Color.Blue
        TextBox11.ForeColor = Color.Blue
    End Sub

    ''' <summary>
    ''' Restores the input controls' visibility when the form closes, the same reset Button2
    ''' performs before hiding.
    ''' </summary>
    Private Sub Angulo_da_helice_em_um_diam_qualquer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Label6.Visible = False
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        Button1.Visible = True

    End Sub

    ''' <summary>
    ''' Applies the shared theme colors and fills TextBox1 with DP1 whichever set is checked. It
    ''' then runs the same calculation as Button1_Click for the checked set, so the form opens with
    ''' results.
    ''' </summary>
    Private Sub Angulo_da_helice_em_um_diam_qualquer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor

        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label9.ForeColor = Textocolor
        Label11.ForeColor = Textocolor
        RadioButton1.ForeColor = Textocolor
        RadioButton2.ForeColor = Textocolor
        GroupBox1.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor


        Dim ANG, ANG_radianos, DIAMETRO, PASSO As Double
        Dim PP As Double

        Dim ANG_DE As Double
        Dim ANG_DE_radianos As Double
        Dim ANG_DI As Double
        Dim ANG_DI_radianos As Double
        Dim ANG_DB As Double
        Dim ANG_DB_radianos As Double
        Dim G, M, S As Double
        Dim casaint As Integer

        casaint = TextBox10.Text
        TextBox1.Text = FormatNumber(DP1, casaint, , , TriState.False)
        ' DIAMETRO is read back from the formatted text, so it carries the rounding to casaint
        ' places.
        DIAMETRO = TextBox1.Text

        If RadioButton1.Checked = True Then
            PP = (DP1 * Math.PI) / Math.Tan(Betarad)
            ' With D equal to DP1, atan(π·DP1/PP) reduces to atan(tan β), so TextBox2 shows the
            ' reference helix angle itself.
            ANG_radianos = Math.Atan((DIAMETRO * Math.PI) / PP)
            ANG = (ANG_radianos * 180) / Math.PI
            TextBox2.Text = FormatNumber(ANG, casaint, , , TriState.False)

            G = Int(ANG)

            M = Int((ANG - G) * 60)

            S = Int((((ANG - G) * 60) - M) * 60)
            TextBox11.Text = G & "°" & M & "'" & S & """"


            ANG_DE_radianos = Math.Atan((DE1 * Math.PI) / PP)
            ANG_DE = (ANG_DE_radianos * 180) / Math.PI
            TextBox6.Text = FormatNumber(ANG_DE, casaint, , , TriState.False)
            G = Int(ANG_DE)

            M = Int((ANG_DE - G) * 60)

            S = Int((((ANG_DE - G) * 60) - M) * 60)

            TextBox9.Text = G & "°" & M & "'" & S & """"


            ANG_DI_radianos = Math.Atan((DI1 * Math.PI) / PP)
            ANG_DI = (ANG_DI_radianos * 180) / Math.PI
            TextBox4.Text = FormatNumber(ANG_DI, casaint, , , TriState.False)

            G = Int(ANG_DI)

            M = Int((ANG_DI - G) * 60)

            S = Int((((ANG_DI - G) * 60) - M) * 60)
            TextBox7.Text = G & "°" & M & "'" & S & """"

            ANG_DB_radianos = Math.Atan((DB1 * Math.PI) / PP)
            ANG_DB = (ANG_DB_radianos * 180) / Math.PI
            TextBox5.Text = FormatNumber(ANG_DB, casaint, , , TriState.False)
            G = Int(ANG_DB)

            M = Int((ANG_DB - G) * 60)

            S = Int((((ANG_DB - G) * 60) - M) * 60)
            TextBox8.Text = G & "°" & M & "'" & S & """"
        End If

        If RadioButton2.Checked = True Then

            ' The diameter is still DP1 from above, so with RadioButton2 checked the angle here is
            ' taken at DP1 using DP2's lead.
            PP = (DP2 * Math.PI) / Math.Tan(Betarad)
            ANG_radianos = Math.Atan((DIAMETRO * Math.PI) / PP)
            ANG = (ANG_radianos * 180) / Math.PI
            TextBox2.Text = ANG
            G = Int(ANG)

            M = Int((ANG - G) * 60)

            S = Int((((ANG - G) * 60) - M) * 60)
            TextBox11.Text = G & "°" & M & "'" & S & """"
            ANG_DE_radianos = Math.Atan((DE2 * Math.PI) / PP)
            ANG_DE = (ANG_DE_radianos * 180) / Math.PI
            TextBox6.Text = FormatNumber(ANG_DE, casaint, , , TriState.False)
            G = Int(ANG_DE)

            M = Int((ANG_DE - G) * 60)

            S = Int((((ANG_DE - G) * 60) - M) * 60)

            TextBox9.Text = G & "°" & M & "'" & S & """"


            ANG_DI_radianos = Math.Atan((DI2 * Math.PI) / PP)
            ANG_DI = (ANG_DI_radianos * 180) / Math.PI
            TextBox4.Text = FormatNumber(ANG_DI, casaint, , , TriState.False)

            G = Int(ANG_DI)

            M = Int((ANG_DI - G) * 60)

            S = Int((((ANG_DI - G) * 60) - M) * 60)
            TextBox7.Text = G & "°" & M & "'" & S & """"

            ANG_DB_radianos = Math.Atan((DB2 * Math.PI) / PP)
            ANG_DB = (ANG_DB_radianos * 180) / Math.PI
            TextBox5.Text = FormatNumber(ANG_DB, casaint, , , TriState.False)
            G = Int(ANG_DB)

            M = Int((ANG_DB - G) * 60)

            S = Int((((ANG_DB - G) * 60) - M) * 60)
            TextBox8.Text = G & "°" & M & "'" & S & """"
        End If

        ' When Beta is zero, the diameter, angle and lead boxes, Button1 and TextBox11 are hidden
        ' and Label6 is shown in their place; otherwise they are all shown.
        If Beta = 0 Then
            Label6.Visible = True
            Label2.Visible = False
            Label3.Visible = False
            Label4.Visible = False
            TextBox1.Visible = False
            TextBox2.Visible = False
            TextBox3.Visible = False
            Button1.Visible = False
            TextBox11.Visible = False

        Else
            Label6.Visible = False
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            TextBox1.Visible = True
            TextBox2.Visible = True
            TextBox3.Visible = True
            Button1.Visible = True
            TextBox11.Visible = True


        End If


    End Sub

    ''' <summary>
    ''' Any change to the diameter text marks the results red, including the reformatting done by
    ''' Load, the radio handlers and Button1_Click.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

        TextBox4.ForeColor = Color.Red
        TextBox5.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
        TextBox7.ForeColor = Color.Red
        TextBox8.ForeColor = Color.Red
        TextBox9.ForeColor = Color.Red

        TextBox2.ForeColor = Color.Red
        TextBox11.ForeColor = Color.Red


    End Sub

    ''' <summary>
    ''' Accepts digits, backspace (8) and a decimal separator chosen by pontodecimal. When it is 1,
    ''' '.' (46) passes and ',' (44) is rejected; otherwise ',' passes and '.' is rejected. Exiting
    ''' early lets the key through, while setting Handled rejects it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


        If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If
        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = 8) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If

        End If


        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged


    End Sub

    ''' <summary>
    ''' Same key filter as TextBox1_KeyPress.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If (Asc(e.KeyChar) = 46) Or (Asc(e.KeyChar) = 8) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If
        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = 8) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If

        End If


        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' When logging is on, appends the diameter to the shared log text and copies it to
    ''' LOGONOFFFORM's LOGRDC box. It moves the caret to the end so the newest line scrolls into
    ''' view. This entry is logged on a single click, the others on double-click.
    ''' </summary>
    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        If logonoff = 1 Then
            logrd = logrd & "Âng. Hélice D. Qualquer - Diâmetro = " & TextBox1.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the lead on double-click, with the same steps as TextBox1_Click.
    ''' </summary>
    Private Sub TextBox3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox3.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Âng. Hélice D. Qualquer - Passo da Hélice = " & TextBox3.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Logs the decimal helix angle on double-click.
    ''' </summary>
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Âng. Hélice D. Qualquer - Ângulo da Hélice calculado = " & TextBox2.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' Marks the results red and loads DP2 into the diameter box. TextBox3's lead for DP2 is set
    ''' only in RadioButton1_CheckedChanged.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        TextBox4.ForeColor = Color.Red
        TextBox5.ForeColor = Color.Red
        TextBox6.ForeColor = Color.Red
        TextBox7.ForeColor = Color.Red
        TextBox8.ForeColor = Color.Red
        TextBox9.ForeColor = Color.Red

        TextBox2.ForeColor = Color.Red
        TextBox11.ForeColor = Color.Red
        Dim casaint As Integer
        casaint = TextBox10.Text
        TextBox1.Text = FormatNumber(DP2, casaint, , , TriState.False)
    End Sub

    ''' <summary>
    ''' Changing the decimal places neither recalculates nor recolors; the new count applies the
    ''' next time a handler reads TextBox10.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
    End Sub
End Class
