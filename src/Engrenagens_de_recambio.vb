''' <summary>
''' Finds four-gear trains n1/n2 × n3/n4 whose product approximates a target ratio, for a division
''' case (constant × ECaracc / Zrecc) and a differential case (constant × sine of the helix angle /
''' (Mrecc × ECaracc)). Load fills defaults from shared state and the Preferencias form. Each
''' compute button runs a brute-force search over tooth counts Zmin..Zmax and paints its outputs
''' blue. TextChanged handlers on the inputs paint all outputs red to mark them stale until
''' recomputed. KeyPress handlers filter typed characters by the shared pontodecimal flag, and
''' double-clicks append field values to the shared log when logonoff is 1.
''' </summary>
Public Class Engrenagens_de_recambio

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Applies the shared theme colors and fills defaults before the user edits anything. Because
    ''' the input boxes are assigned here, their TextChanged handlers run, so the result boxes start
    ''' out red.
    ''' </summary>
    Private Sub Engrenagens_de_recambio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label9.ForeColor = Textocolor
        Label10.ForeColor = Textocolor
        Label11.ForeColor = Textocolor
        Label12.ForeColor = Textocolor
        Label13.ForeColor = Textocolor
        Label14.ForeColor = Textocolor
        GroupBox1.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor
        ' pontodecimal = 1 selects the comma as decimal separator, matching the KeyPress filters
        ' below. The default tolerances are 1e-6 for division and 1e-5 for differential.
        If pontodecimal = 1 Then
            precdivc.Text = "0,000001"
            precdifc.Text = "0,00001"
        Else
            precdivc.Text = "0.000001"
            precdifc.Text = "0.00001"
        End If

        ' Module, helix angle and tooth count come from the shared Mn, Beta and Z1 values, and the
        ' two constants from the Preferencias form. This form therefore starts with whatever those
        ' hold when it loads.
        Mrecc.Text = Mn
        Betarecc.Text = Beta
        Zrecc.Text = Z1
        Consdivc.Text = Preferencias.TextBox9.Text
        Consdifc.Text = Preferencias.TextBox8.Text

    End Sub

    ''' <summary>
    ''' Division search: computes rel = Consdivc × ECaracc / Zrecc, then lists up to Numresulc gear
    ''' sets n1/n2 × n3/n4 that fall within the precdivc tolerance of rel.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing and calling Update repaints the empty box at once, before the nested loops
        ' below hold the UI thread for the whole search.
        TextBoxDIV1.Text = ""
        TextBoxDIV1.Update()


        Dim m As Double
        Dim beta As Double
        Dim z As Double
        Dim j As Double
        Dim prec As Double
        Dim Consc As Double
        Dim Consd As Double

        ' Text is turned into Double by implicit conversion in the current culture. An empty or
        ' unparsable box is refused first.
        If Not IsNumeric(Mrecc.Text) Or Not IsNumeric(Betarecc.Text) Or Not IsNumeric(Zrecc.Text) Or Not IsNumeric(ECaracc.Text) Or Not IsNumeric(Consdivc.Text) Or Not IsNumeric(Consdifc.Text) Or Not IsNumeric(precdivc.Text) Or Not IsNumeric(Numresulc.Text) Or Not IsNumeric(Zminc.Text) Or Not IsNumeric(Zmaxc.Text) Then
            MsgBox("Valor inválido")
            Exit Sub
        End If
        m = Mrecc.Text
        beta = Betarecc.Text
        z = Zrecc.Text
        j = ECaracc.Text
        prec = 0.0001
        Consc = Consdivc.Text
        Consd = Consdifc.Text

        ' Example: constant 40, ECaracc 1 and Zrecc 30 give rel = 40 × 1 / 30, shown as 1.33333333
        ' after FormatNumber rounds to eight places. Zrecc 0 passes IsNumeric, and the Double
        ' division then gives Infinity or NaN rather than an error.
        Dim rel As Double = (Consc * j) / (z)
        Reldivc.Text = FormatNumber(rel, 8)

        Dim rp As Double
        Dim numresultados As Integer

        Dim zmin As Integer
        Dim zmax As Integer
        Dim n1 As Integer
        Dim n2 As Integer
        Dim n3 As Integer
        Dim n4 As Integer

        Dim r1 As Double
        Dim r2 As Double
        Dim d As Double

        Dim resultados As String = ""
        ' cont counts matches plus one, so the stop test cont > numresultados fires on the
        ' numresultados-th match. With Numresulc 3, the matches raise cont to 2, 3 and 4, and the
        ' search ends after the third. A count of 0 still stops after the first match.
        Dim cont As Integer = 1

        Dim erro As Double
        erro = precdivc.Text

        Dim resultadosfinais As String = ""


        numresultados = Numresulc.Text
        zmin = Zminc.Text
        zmax = Zmaxc.Text

        n1 = zmin
        ' Exhaustive search: n1 runs up, n2 runs up from zmin+1, and n3 and n4 run down from zmax,
        ' so the work grows with the fourth power of the range width. For 20 to 60 that is 41 × 40
        ' × 41 × 41, about 2.76 million checks. If zmin exceeds zmax no loop runs, and the output
        ' stays empty but still turns blue.
        For n1 = zmin To zmax
            ' Starting n2 at zmin+1 keeps it above zero when zmin is 0, so r1 is always finite.
            ' When n4 is 0, r2 is Infinity or NaN, the comparison below is false, and that pair is
            ' passed over.
            For n2 = zmin + 1 To zmax
                r1 = n1 / n2
                ' For each first pair, rp is the ratio the second pair must supply so that r1 × rp
                ' equals rel. Example: rel 1.33333333 with n1 20 and n2 30 gives r1 0.66666667 and
                ' rp 2, which n3 60 and n4 30 meet with zero error.
                rp = rel / r1
                For n3 = zmax To zmin Step -1
                    For n4 = zmax To zmin Step -1
                        r2 = n3 / n4
                        d = Math.Abs(rp - r2)
                        ' The test is strictly less than, so a difference exactly equal to the
                        ' tolerance is rejected.
                        If d < erro Then
                            cont = cont + 1
                            ' resultadosfinais holds only this match's header; it is appended to
                            ' resultados and then cleared. Each entry is a separator, the two
                            ' ratios, the four tooth counts and the error. The second ratio line
                            ' prints the target rp, and the error line gives its distance from the
                            ' actual n3/n4.
                            resultadosfinais = resultadosfinais & "-------------------------" & vbNewLine
                            resultadosfinais = resultadosfinais & "relação z1/z2 = " & CStr(r1) & vbNewLine
                            resultadosfinais = resultadosfinais & "relação z3/z4 = " & CStr(rp) & vbNewLine
                            resultados = resultados & resultadosfinais
                            resultados = resultados & "z1 = " & CStr(n1) & " z2 = " & CStr(n2) & " z3 = " & CStr(n3) & " z4 = " & CStr(n4) & vbNewLine
                            resultados = resultados & "Erro relação = " & FormatNumber(d, 8) & vbNewLine

                            ' The box is rewritten with the whole running list on every match. It
                            ' therefore holds all matches found so far when the search stops,
                            ' whichever way it stops.
                            TextBoxDIV1.Text = resultados
                            resultadosfinais = ""
                            If cont > numresultados Then
                                ' GoTo leaves all four loops at once; ending the loops normally
                                ' also reaches the label.
                                GoTo ultimo
                            End If
                        Else
                            resultadosfinais = ""
                        End If


                    Next n4

                Next n3
            Next n2
        Next n1

ultimo:

        ' Blue marks these outputs as current, and any input edit turns them red again through the
        ' TextChanged handlers. Only the division outputs change here, so the differential outputs
        ' keep their color.
        TextBoxDIV1.ForeColor = Color.Blue
        Reldivc.ForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' Differential search: uses the same loops and stopping rule as the division search. The
    ''' target is rel2, built from the differential constant, helix angle, Mrecc and ECaracc, and
    ''' the tolerance comes from precdifc.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBoxdif2.Text = ""
        TextBoxdif2.Update()

        Dim mn As Double
        Dim beta As Double
        Dim betae As Double
        Dim z As Double
        Dim j As Double
        Dim prec As Double
        Dim Consc As Double
        Dim Consd As Double

        If Not IsNumeric(Mrecc.Text) Or Not IsNumeric(Betarecc.Text) Or Not IsNumeric(Zrecc.Text) Or Not IsNumeric(ECaracc.Text) Or Not IsNumeric(Consdivc.Text) Or Not IsNumeric(Consdifc.Text) Or Not IsNumeric(precdifc.Text) Or Not IsNumeric(Numresulc.Text) Or Not IsNumeric(Zminc.Text) Or Not IsNumeric(Zmaxc.Text) Then
            MsgBox("Valor inválido")
            Exit Sub
        End If
        mn = Mrecc.Text
        beta = Betarecc.Text
        ' The helix angle is entered in degrees and converted to radians for Math.Sin.
        betae = beta * Math.PI / 180
        z = Zrecc.Text
        j = ECaracc.Text
        prec = precdifc.Text
        Consc = Consdivc.Text
        Consd = Consdifc.Text
        ' The message does not end the method. With beta 0, sin is 0, so rel2 and every rp are 0,
        ' and a pair is accepted only if n3/n4 itself is below the tolerance.
        If beta = 0 Then
            MsgBox("Ângulo de hélice = 0. Não existe montagem diferencial")
        End If

        ' Example: constant 40, beta 30° (sin 0.5), Mrecc 2 and ECaracc 1 give rel2 = 40 × 0.5 /
        ' (2 × 1) = 10. A zero Mrecc or ECaracc makes the division give Infinity or NaN.
        Dim rel2 As Double = (Consd * Math.Sin(betae)) / (mn * j)


        Reldifc.Text = FormatNumber(rel2, 8)

        Dim rp As Double
        Dim numresultados As Integer

        Dim zmin As Integer
        Dim zmax As Integer
        Dim n1 As Integer
        Dim n2 As Integer
        Dim n3 As Integer
        Dim n4 As Integer

        Dim r1 As Double
        Dim r2 As Double
        Dim d As Double

        Dim resultados As String = ""
        Dim cont As Integer = 1

        Dim erro As Double
        erro = precdifc.Text

        Dim resultadosfinais As String = ""


        numresultados = Numresulc.Text
        zmin = Zminc.Text
        zmax = Zmaxc.Text

        n1 = zmin
        For n1 = zmin To zmax
            For n2 = zmin + 1 To zmax
                r1 = n1 / n2
                ' rp is again the ratio n3/n4 must supply so that r1 × rp equals rel2. With rel2
                ' 10 and tooth counts 20..60, the largest r1 is 60/21, so every rp is at least
                ' 3.5, while n3/n4 is at most 3; the search therefore finds nothing.
                rp = rel2 / r1
                For n3 = zmax To zmin Step -1
                    For n4 = zmax To zmin Step -1
                        r2 = n3 / n4
                        d = Math.Abs(rp - r2)
                        If d < erro Then
                            cont = cont + 1
                            resultadosfinais = resultadosfinais & "-------------------------" & vbNewLine
                            resultadosfinais = resultadosfinais & "relação z1/z2 = " & CStr(r1) & vbNewLine
                            resultadosfinais = resultadosfinais & "relação z3/z4 = " & CStr(rp) & vbNewLine
                            resultados = resultados & resultadosfinais
                            resultados = resultados & "z1 = " & CStr(n1) & " z2 = " & CStr(n2) & " z3 = " & CStr(n3) & " z4 = " & CStr(n4) & vbNewLine
                            resultados = resultados & "Erro relação = " & FormatNumber(d, 8) & vbNewLine

                            TextBoxdif2.Text = resultados
                            resultadosfinais = ""
                            ' Same count rule as the division search: it stops after numresultados
                            ' matches, or after one when the count is 0.
                            If cont > numresultados Then
                                GoTo ultimo
                            End If
                        Else
                            resultadosfinais = ""
                        End If


                    Next n4

                Next n3
            Next n2
        Next n1

ultimo:

        ' Only the differential outputs are painted blue here; the division outputs keep their
        ' color.
        TextBoxdif2.ForeColor = Color.Blue
        Reldifc.ForeColor = Color.Blue

    End Sub

    ''' <summary>
    ''' No body, so editing the division tolerance does not turn outputs red, unlike the other
    ''' inputs.
    ''' </summary>
    Private Sub precdivc_TextChanged(sender As Object, e As EventArgs) Handles precdivc.TextChanged

    End Sub

    ''' <summary>
    ''' Any edit of an input used by either search turns both result boxes and both ratio boxes red,
    ''' since each may now be stale. The same body repeats for the other inputs below.
    ''' </summary>
    Private Sub Mrecc_TextChanged(sender As Object, e As EventArgs) Handles Mrecc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Decimal-field filter. Keys.Delete has value 46, the character code of '.', so when
    ''' pontodecimal is not 1 a period or a backspace is passed through.
    ''' </summary>
    Private Sub Mrecc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Mrecc.KeyPress
        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        ' Code 44 is the comma, which is passed along with backspace when pontodecimal is 1. Each
        ' setting thus accepts only its own separator.
        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        ' Any other character that is not a digit is swallowed. Nothing limits how many separators
        ' are typed; the IsNumeric checks in the compute handlers refuse such text.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Betarecc_TextChanged(sender As Object, e As EventArgs) Handles Betarecc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub


    ''' <summary>
    ''' Same decimal filter as Mrecc, keyed to pontodecimal.
    ''' </summary>
    Private Sub Betarecc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Betarecc.KeyPress
        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Zrecc_TextChanged(sender As Object, e As EventArgs) Handles Zrecc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Integer-field filter: only digits and backspace reach the box, so no sign or separator can
    ''' be typed.
    ''' </summary>
    Private Sub Zrecc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Zrecc.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub ECaracc_TextChanged(sender As Object, e As EventArgs) Handles ECaracc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same integer filter as Zrecc.
    ''' </summary>
    Private Sub ECaracc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ECaracc.KeyPress

        If (Asc(e.KeyChar) <> Keys.Back) Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Numresulc_TextChanged(sender As Object, e As EventArgs) Handles Numresulc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same integer filter; the result count converts to Integer in the compute handlers.
    ''' </summary>
    Private Sub Numresulc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Numresulc.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Zminc_TextChanged(sender As Object, e As EventArgs) Handles Zminc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same integer filter as Zrecc.
    ''' </summary>
    Private Sub Zminc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Zminc.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Zmaxc_TextChanged(sender As Object, e As EventArgs) Handles Zmaxc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    Private Sub Zmaxc_Leave(sender As Object, e As EventArgs) Handles Zmaxc.Leave

    End Sub

    Private Sub Consdivc_TextChanged(sender As Object, e As EventArgs) Handles Consdivc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same decimal filter as Mrecc.
    ''' </summary>
    Private Sub Consdivc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Consdivc.KeyPress

        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Consdifc_TextChanged(sender As Object, e As EventArgs) Handles Consdifc.TextChanged
        TextBoxDIV1.ForeColor = Color.Red
        TextBoxdif2.ForeColor = Color.Red
        Reldivc.ForeColor = Color.Red
        Reldifc.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Same decimal filter as Mrecc.
    ''' </summary>
    Private Sub Consdifc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Consdifc.KeyPress
        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same decimal filter, so the tolerance must be typed with the separator that pontodecimal
    ''' selects.
    ''' </summary>
    Private Sub precdivc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles precdivc.KeyPress
        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Like precdivc, editing the differential tolerance leaves the output colors unchanged.
    ''' </summary>
    Private Sub precdifc_TextChanged(sender As Object, e As EventArgs) Handles precdifc.TextChanged

    End Sub

    ''' <summary>
    ''' Same decimal filter as precdivc.
    ''' </summary>
    Private Sub precdifc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles precdifc.KeyPress
        If (Asc(e.KeyChar) = Keys.Delete) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If (Asc(e.KeyChar) = 44) Or (Asc(e.KeyChar) = Keys.Back) Then
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same integer filter as Zrecc.
    ''' </summary>
    Private Sub Zmaxc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Zmaxc.KeyPress
        If (Asc(e.KeyChar) <> Keys.Back) Then
            If Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' When logonoff is 1, a double-click appends a labeled line with the field's text to the
    ''' shared logrd string and copies the whole log into LOGRDC on LOGONOFFFORM. It then moves the
    ''' caret to the end and scrolls so the newest line is visible, and Refresh repaints at once.
    ''' The handlers below repeat this for other fields.
    ''' </summary>
    Private Sub Mrecc_DoubleClick(sender As Object, e As EventArgs) Handles Mrecc.DoubleClick
        If logonoff = 1 Then
            ' logrd keeps every line ever appended, and the whole string is reassigned to the box
            ' each time.
            logrd = logrd & "Engren. de Recâmbio - Módulo = " & Mrecc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Zrecc_DoubleClick(sender As Object, e As EventArgs) Handles Zrecc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Número de Dentes = " & Zrecc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Betarecc_DoubleClick(sender As Object, e As EventArgs) Handles Betarecc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Ângulo de Hélice = " & Betarecc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub ECaracc_DoubleClick(sender As Object, e As EventArgs) Handles ECaracc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Núm. Entradas do Caracol = " & ECaracc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Numresulc_DoubleClick(sender As Object, e As EventArgs) Handles Numresulc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Núm. de resultados = " & Numresulc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Zminc_TabIndexChanged(sender As Object, e As EventArgs) Handles Zminc.TabIndexChanged

    End Sub

    Private Sub Zminc_SizeChanged(sender As Object, e As EventArgs) Handles Zminc.SizeChanged

    End Sub

    Private Sub Zminc_DoubleClick(sender As Object, e As EventArgs) Handles Zminc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Z mín. = " & Zminc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Zmaxc_DoubleClick(sender As Object, e As EventArgs) Handles Zmaxc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Z máx. = " & Zmaxc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Consdivc_DoubleClick(sender As Object, e As EventArgs) Handles Consdivc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Constante da Divisão = " & Consdivc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Consdifc_DoubleClick(sender As Object, e As EventArgs) Handles Consdifc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Constante do Diferencial = " & Consdifc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' No body, so assigning the ratio in the division search triggers nothing further.
    ''' </summary>
    Private Sub Reldivc_TextChanged(sender As Object, e As EventArgs) Handles Reldivc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the last computed division ratio as displayed, already rounded to eight places.
    ''' </summary>
    Private Sub Reldivc_DoubleClick(sender As Object, e As EventArgs) Handles Reldivc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Relação da Divisão = " & Reldivc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Reldifc_TextChanged(sender As Object, e As EventArgs) Handles Reldifc.TextChanged

    End Sub

    ''' <summary>
    ''' Logs the differential ratio as displayed, rounded to eight places.
    ''' </summary>
    Private Sub Reldifc_DoubleClick(sender As Object, e As EventArgs) Handles Reldifc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Relação do Diferencial = " & Reldifc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Logs the tolerance text as typed, not a parsed value.
    ''' </summary>
    Private Sub precdivc_DoubleClick(sender As Object, e As EventArgs) Handles precdivc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Precisão da Divisão = " & precdivc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub precdifc_DoubleClick(sender As Object, e As EventArgs) Handles precdifc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Engren. de Recâmbio - Precisão do Diferencial = " & precdifc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub
End Class
