''' <summary>
''' Computes a gear's profile shift factor X from a measured span over a chosen number of teeth,
''' given the module, normal pressure angle, helix angle and tooth count. Button2 checks the six
''' inputs, parses them, solves the span relation for X and writes it to TextBox4 in blue. Any edit
''' to an input box turns TextBox4 red, so a result that no longer matches its inputs is visibly
''' marked until the next calculation. Load fills four inputs from the shared values Mn, Alfa, Z1
''' and Beta. The KeyPress handlers restrict typing, with the accepted decimal separator chosen by
''' the shared pontodecimal. When logonoff is 1, the DoubleClick handlers and the helix box's Enter
''' handler append that box's value to the shared log text logrd shown in LOGONOFFFORM.LOGRDC.
''' </summary>
Public Class Fator_X_pela_Medida_sobre_Dentes


    ''' <summary>
    ''' Inputs are checked one at a time in the order module, pressure angle, helix angle, tooth
    ''' count, span, teeth to measure, and only the first empty one is reported. A box holding only
    ''' spaces passes the check and Val later reads it as 0.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        If TextBox1.Text = "" Then
            MsgBox("Módulo está faltando.")
        Else

            If TextBox2.Text = "" Then
                MsgBox("Ângulo de Pressão está Faltando.")
            Else
                If TextBox7.Text = "" Then
                    MsgBox("Ângulo de Hélice está faltando.")

                Else


                    If TextBox3.Text = "" Then
                        MsgBox("Número de dentes da engrenagem está faltando.")
                    Else

                        If TextBox6.Text = "" Then
                            MsgBox("Medida sobre dentes está faltando.")
                        Else
                            If TextBox5.Text = "" Then
                                MsgBox("Número de dentes a medir está faltando.")
                            Else

                                Dim x1, a1, nz1, k1, y1, x2, k2, y2, m2 As Double


                                Dim [Decimal] As Integer

                                [Decimal] = Math.Sign(InStr(Format(0.1, "0.0"), ",", CompareMethod.Binary))


                                ' Commas become dots because Val reads only '.' as a decimal
                                ' separator whatever the culture, so "2,5" and "2.5" both give
                                ' 2.5. Val stops at the first character it cannot read.
                                x1 = Val(Replace(TextBox1.Text, ",", "."))
                                a1 = Val(Replace(TextBox2.Text, ",", "."))
                                nz1 = Val(Replace(TextBox3.Text, ",", "."))


                                k2 = Val(Replace(TextBox6.Text, ",", "."))
                                y2 = Val(Replace(TextBox5.Text, ",", "."))

                                m2 = Val(Replace(TextBox7.Text, ",", "."))

                                ' Transverse pressure angle from tan αt = tan αn / cos β, with
                                ' both angles converted from degrees to radians. With a helix
                                ' angle of 0, cos β is 1 and y1 equals the pressure angle, e.g.
                                ' 20° gives 0.349066 rad.
                                y1 = Math.Atan(Math.Tan(a1 * Math.PI / 180) / Math.Cos(m2 * Math.PI / 180))
                                ' Involute of the transverse pressure angle (tan minus angle). For
                                ' 20° this is 0.363970 − 0.349066 = 0.014904.
                                k1 = Math.Tan(y1) - y1

                                ' Solves W = m·cos αn·((k − 0.5)·π + z·inv αt) + 2·x·m·sin αn for
                                ' x, where W is the span and k the teeth measured. Example with
                                ' m=2, α=20°, β=0, z=20, k=3: the bracket is 7.853982 + 0.29808 =
                                ' 8.152062, times 1.879385 gives 15.32087. A span of 16.0 then
                                ' gives x = 0.67913 / 1.368081 ≈ 0.4964. A pressure angle of 0
                                ' makes the divisor zero, giving an Infinity or NaN Double rather
                                ' than an exception.
                                x2 = (k2 - x1 * Math.Cos(a1 * Math.PI / 180) * ((y2 - 0.5) * Math.PI + nz1 * k1)) / (2 * x1 * Math.Sin(a1 * Math.PI / 180))
                                ' When serial is "DEMO", only the message is shown and TextBox4
                                ' keeps its previous text. The colour change below still runs in
                                ' both branches.
                                If serial = "DEMO" Then
                                    MsgBox("Você precisa comprar a licença para usar essa função")
                                Else
                                    ' casa sets the number of decimal places. TriState.False in
                                    ' the GroupDigits position turns off thousands grouping.
                                    TextBox4.Text = FormatNumber(x2, casa, , , TriState.False)
                                End If

                                ' Blue marks the result as matching the current inputs. The
                                ' TextChanged handlers set it back to red.
                                TextBox4.ForeColor = Color.Blue

                            End If


                        End If


                    End If

                End If

            End If
        End If

    End Sub


    ''' <summary>
    ''' Assigning the Text of the four boxes raises their TextChanged handlers, so TextBox4 starts
    ''' red. The span and teeth-to-measure boxes are not prefilled.
    ''' </summary>
    Private Sub Fator_X_pela_Medida_sobre_Dentes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor


        TextBox1.Text = Mn
        TextBox2.Text = Alfa
        TextBox3.Text = Z1
        TextBox7.Text = Beta

    End Sub



    ''' <summary>
    ''' Backspace is let through by one of the two branches whatever pontodecimal is. '.' is
    ''' accepted only when pontodecimal is not 1, and ',' only when it is 1. Any other non-digit is
    ''' swallowed by setting Handled.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then ' ponto '.'
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If

        If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) Then ' vírgula ','
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Any edit makes the shown result stale, so it turns red until Button2 recomputes it.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub



    ''' <summary>
    ''' Same filter as TextBox1_KeyPress: digits, backspace and the separator selected by
    ''' pontodecimal.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then ' ponto '.'
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If

        If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) Then ' vírgula ','
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub
    ''' <summary>
    ''' Same filter as TextBox1_KeyPress, applied to the helix angle.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then ' ponto '.'
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If

        If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) Then ' vírgula ','
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub
    Private Sub TextBox6_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.SizeChanged

    End Sub

    Private Sub TextBox6_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Move

    End Sub

    ''' <summary>
    ''' Same filter as TextBox1_KeyPress, so the span can take a decimal part.
    ''' </summary>
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        If (Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8) Then ' ponto '.'
            If pontodecimal <> 1 Then
                Exit Sub
            End If

        End If

        If (Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8) Then ' vírgula ','
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Tooth count accepts only digits and backspace, so no separator can be typed.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

        If (Asc(e.KeyChar) = 8) Then

            Exit Sub

        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox4.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Teeth-to-measure accepts only digits and backspace.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If (Asc(e.KeyChar) = 8) Then

            Exit Sub

        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Appends a labelled line to logrd and rewrites the whole log box from it. The caret is then
    ''' moved to the end and the box scrolled, so the newest entry is visible. Nothing is logged
    ''' when logonoff is not 1.
    ''' </summary>
    Private Sub TextBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Módulo = " & TextBox1.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Same logging as TextBox1_DoubleClick, for the pressure angle.
    ''' </summary>
    Private Sub TextBox2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Ângulo de Pressão = " & TextBox2.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' This logs on Enter rather than DoubleClick, so a line is added each time focus moves into
    ''' the helix angle box.
    ''' </summary>
    Private Sub TextBox7_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.Enter
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Ângulo de Hélice = " & TextBox7.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Same logging as TextBox1_DoubleClick, for the tooth count.
    ''' </summary>
    Private Sub TextBox3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Núm. dentes da engrenagem = " & TextBox3.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Same logging as TextBox1_DoubleClick, for the span.
    ''' </summary>
    Private Sub TextBox6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Medida sobre dentes = " & TextBox6.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Same logging as TextBox1_DoubleClick, for the teeth to measure.
    ''' </summary>
    Private Sub TextBox5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Número de dentes a medir = " & TextBox5.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Logs TextBox4 exactly as shown, which may be a red, stale value from earlier inputs.
    ''' </summary>
    Private Sub TextBox4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator X pela Medida Sobre dentes - Fator X calculado  = " & TextBox4.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        Else

        End If
    End Sub
End Class
