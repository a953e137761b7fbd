' Event handlers for one form that recalculate gear dimensions as fields are edited, using state
' shared with the rest of the class. The diameter fields accept only digits, backspace and one
' decimal key, chosen by pontodecimal. Editing a diameter rounds it to casa decimals and rewrites
' a derived field from (diameter − DPdeslo2) / 2 / Mn. Editing pin or tooth-count fields only sets
' mudapino/mudanz flags and shows Recalcular, whose click recomputes both outside-diameter chordal
' thicknesses. Colours mark state: red means stale, black means just edited and blue means
' recomputed. Double-clicking a result appends it to the logrd log when logonoff is 1, and menu
' items show other forms.
Partial Public Class Folha1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters typed keys. Backspace (8) always gets through, because one of the two early exits
    ''' takes it. With pontodecimal = 1 only '.' (46) is the separator; otherwise only ',' (44) is.
    ''' </summary>
    Private Sub DE2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DE2c.KeyPress
        ' Example: pontodecimal = 1 and ',' typed: this test fails, the next one matches 44 but
        ' does not exit, and the key is dropped below. With pontodecimal = 0, '.' is dropped the
        ' same way.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If
        ' Any other non-digit, '-' included, is discarded, so a negative value cannot be typed.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles outside diameter 2. It flags the results as stale and recomputes AD2c from the new
    ''' diameter, but only once the text is numeric.
    ''' </summary>
    Private Sub DE2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE2c.TextChanged
        ' While ligainvalida is 0, FPD2c_TextChanged does not call invalida_z2_1.
        ligainvalida = 0
        ' Red Button5 and SSe2c mark values that no longer match the new diameter. Recalcular is
        ' hidden because its result would be based on the old state.
        Button5.ForeColor = Color.Red
        Button5.Visible = True
        SSe2c.ForeColor = Color.Red
        Recalcular.Visible = False
        ' Text that does not convert to a number is left until it does. DE2g receives it rounded to
        ' casa decimals without digit grouping, so al below uses the rounded diameter.
        If Not IsNumeric(DE2c.Text) Then Exit Sub
        DE2g = FormatNumber(DE2c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Diainich2c.ForeColor = Color.Red
        Dim al As Double
        ' al = (DE2g − DPdeslo2) / 2 / Mn. Example: DE2g 54, DPdeslo2 50, Mn 2 gives (54 − 50) / 2
        ' / 2 = 1, shown as 1.00 when casa is 2. Mn = 0 makes the Double division infinite or NaN.
        al = DE2g - DPdeslo2
        al = al / 2
        al = al / Mn
        AD2c.Text = FormatNumber(al, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' Neither flag is reset anywhere in these handlers, so they stay set after this edit.
        mudaDE2 = 1
        MudaCh2 = 2
    End Sub

    ''' <summary>
    ''' When logonoff is 1, appends "label = field text" to logrd and copies the whole log into
    ''' LOGRDC. Otherwise the double-click does nothing. The other *_DoubleClick handlers below
    ''' repeat this pattern with their own label and field.
    ''' </summary>
    Private Sub DI2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DI2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Diâmetro interno 2 = " & DI2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Replacing Text puts the caret at the start, so these two lines move it to the end
            ' and scroll there. Without them the box would show the oldest entries instead of the
            ' one just added.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same key filter as DE2c_KeyPress: digits, backspace and the one separator chosen by
    ''' pontodecimal.
    ''' </summary>
    Private Sub DI2c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DI2c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal <> 1 Then Exit Sub
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If pontodecimal = 1 Then Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Handles inner diameter 2. It recomputes FPD2c, but unlike DE2c it leaves Recalcular and the
    ''' SSe2c colour untouched.
    ''' </summary>
    Private Sub DI2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DI2c.TextChanged
        ligainvalida = 0
        Button5.ForeColor = Color.Red
        Button5.Visible = True
        ' Text that does not convert to a number is left until it does. DI2g receives the value
        ' rounded to casa decimals, as DE2g does.
        If Not IsNumeric(DI2c.Text) Then Exit Sub
        DI2g = FormatNumber(DI2c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Dim al As Double
        ' The sign is reversed from the outer case: al = (DPdeslo2 − DI2g) / 2 / Mn. Example:
        ' DPdeslo2 50, DI2g 45, Mn 2 gives 5 / 2 / 2 = 1.25. A DI2g above DPdeslo2 gives a
        ' negative value.
        al = DPdeslo2 - DI2g
        al = al / 2
        al = al / Mn
        ' TextChanged fires synchronously here when the text differs. With primecalc = 1,
        ' FPD2c_TextChanged clears mudaDI2, and the next line sets it back to 1.
        FPD2c.Text = FormatNumber(al, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        mudaDI2 = 1
    End Sub

    Private Sub DP1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Diâmetro Primitivo 1 = " & DP1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Menu handlers like this one only make another form visible. They pass it no data.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        legenda.Visible = True
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Cadastrar_licença.Visible() = True
    End Sub

    ''' <summary>
    ''' The decimals field takes only digits and backspace, with no separator, so casa is typed as a
    ''' whole number.
    ''' </summary>
    Private Sub casac_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles casac.KeyPress
        If Asc(e.KeyChar) = 8 Then Exit Sub
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    Private Sub DP2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DP2c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Diâmetro Primitivo 2 = " & DP2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Dpino1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dpino1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Diâmetro do pino 1 = " & Dpino1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Editing pin diameter 1 offers Recalcular and hides Ajustar. After the first calculation
    ''' (primecalc = 1), it shows the edited field in black and MM1c in red until Recalcular_Click
    ''' turns both blue.
    ''' </summary>
    Private Sub Dpino1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dpino1c.TextChanged
        Recalcular.Visible = True
        Ajustar.Visible = False
        mudapino1 = 1
        If primecalc = 1 Then
            Dpino1c.ForeColor = Color.Black
            MM1c.ForeColor = Color.Red
        End If
    End Sub

    Private Sub Dpino2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dpino2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Diâmetro do pino 2 = " & Dpino2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Mirror of Dpino1c_TextChanged for gear 2: sets mudapino2 and marks MM2c red.
    ''' </summary>
    Private Sub Dpino2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dpino2c.TextChanged
        Recalcular.Visible = True
        Ajustar.Visible = False
        mudapino2 = 1
        If primecalc = 1 Then
            Dpino2c.ForeColor = Color.Black
            MM2c.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Runs the two routines for over-pin and over-teeth measures, then computes the chordal tooth
    ''' thickness at each outside diameter. The result is shown less FE1/FE2, and all result fields
    ''' are turned blue.
    ''' </summary>
    Private Sub Recalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recalcular.Click
        RESOBREPINOS2()
        RECALSOBREDENTES1()
        Dim evoap1 As Double
        Dim evoap2 As Double
        DE1 = DE1c.Text
        DE2 = DE2c.Text
        Dim Angbase1 As Double
        Dim Angbase2 As Double
        Dim DB1ent As Double
        Dim DB2ent As Double
        ' DB/DE is the cosine of the pressure angle at the outside diameter. If DB exceeds DE, the
        ' ratio passes 1 and Math.Acos returns NaN, which flows into SSe1/SSe2.
        DB1ent = DB1 / DE1
        DB2ent = DB2 / DE2
        Angbase1 = (Math.Acos(DB1ent))
        Angbase2 = (Math.Acos(DB2ent))
        ' Involute function inv(a) = tan a − a, in radians. Example: a = 0.349066 (20°) gives
        ' 0.363970 − 0.349066 = 0.014904.
        evoap1 = Math.Tan(Angbase1) - Angbase1
        evoap2 = Math.Tan(Angbase2) - Angbase2
        Dim Beta1 As Double
        Dim Beta2 As Double
        ' Helix angle at the outside diameter: tan βa = tan β · DE / DP. Example: β 15° (tan
        ' 0.26795) and DE/DP 1.1 give tan βa 0.29474, so βa ≈ 16.4°.
        Beta1 = Math.Atan(Math.Tan(Betarad) * (DE1 / DP1))
        Beta2 = Math.Atan(Math.Tan(Betarad) * (DE2 / DP2))
        Dim evoaq1 As Double
        Dim evoaq2 As Double
        evoaq1 = Math.Tan(Beta1) - Beta1
        evoaq2 = Math.Tan(Beta2) - Beta2
        Dim ev1 As Double
        Dim ev2 As Double
        ' Half the tooth's angular thickness at the outside diameter. The reference half-angle is
        ' (π + 4·X·tan α) / (2·Z); evoapf is added and inv at the tip is subtracted. Example: X =
        ' 0 and Z = 20 give π/40 ≈ 0.07854 before the involute terms.
        ev1 = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evoap1
        ev2 = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - evoap2
        ' Chord = DE · sin(ev · cos³βa) / cos²βa. For a spur gear (βa = 0) this is DE · sin(ev):
        ' with DE 44 and ev 0.04, the chord is 44 · 0.039989 ≈ 1.7595.
        SSe1 = DE1 * ((Math.Sin(ev1 * Math.Pow((Math.Cos(Beta1)), 3))) / (Math.Pow((Math.Cos(Beta1)), 2)))
        SSe2 = DE2 * ((Math.Sin(ev2 * Math.Pow((Math.Cos(Beta2)), 3))) / (Math.Pow((Math.Cos(Beta2)), 2)))
        ' FE1/FE2 are subtracted only in the displayed text; SSe1/SSe2 keep the unreduced chord.
        SSe1c.Text = FormatNumber(SSe1 - FE1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        SSe2c.Text = FormatNumber(SSe2 - FE2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' Blue marks every dependent field as matching the current inputs, undoing the red/black
        ' set by the TextChanged handlers.
        Recalcular.Visible = False
        Dpino1c.ForeColor = Color.Blue
        Dpino2c.ForeColor = Color.Blue
        MM1c.ForeColor = Color.Blue
        MM2c.ForeColor = Color.Blue
        W1c.ForeColor = Color.Blue
        W2c.ForeColor = Color.Blue
        NZ1c.ForeColor = Color.Blue
        NZ2c.ForeColor = Color.Blue
        SSe1c.ForeColor = Color.Blue
        SSe2c.ForeColor = Color.Blue
        Calcular.Focus()
        ' textoinvalido is set to 1 after each recalculation.
        textoinvalido = 1
    End Sub

    Private Sub NZ1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NZ1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Dentes a medir 1 = " & NZ1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Editing the tooth count for measuring over teeth (gear 1) follows the pin pattern: sets
    ''' mudanz1, and after primecalc shows W1c in red.
    ''' </summary>
    Private Sub NZ1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NZ1c.TextChanged
        Recalcular.Visible = True
        Ajustar.Visible = False
        mudanz1 = 1
        If primecalc = 1 Then
            NZ1c.ForeColor = Color.Black
            W1c.ForeColor = Color.Red
        End If
    End Sub

    Private Sub NZ2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NZ2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Dentes a medir 2 = " & NZ2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Gear 2 counterpart of NZ1c_TextChanged, marking W2c red.
    ''' </summary>
    Private Sub NZ2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NZ2c.TextChanged
        Recalcular.Visible = True
        Ajustar.Visible = False
        mudanz2 = 1
        If primecalc = 1 Then
            NZ2c.ForeColor = Color.Black
            W2c.ForeColor = Color.Red
        End If
    End Sub

    Private Sub MedidaSobrePinosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MedidaSobrePinosToolStripMenuItem.Click
        Medida_sobre_pinos.Visible = True

    End Sub

    ''' <summary>
    ''' verifica_invo runs only when DE1c is not empty, which happens after a calculation has filled
    ''' it. Only the empty string is rejected, so text of spaces passes.
    ''' </summary>
    Private Sub CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem.Click
        If DE1c.Text = "" Then
            MsgBox("É necessário executar um cálculo de engrenagem para usar esse módulo")
        Else
            verifica_invo()
        End If
    End Sub

    Private Sub ÂnguloPelaEvolventeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÂnguloPelaEvolventeToolStripMenuItem.Click
        Angulo_da_evolvente.Visible = True

    End Sub

    Private Sub PassoDaHéliceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PassoDaHéliceToolStripMenuItem.Click
        Passo_da_helice.Visible = True
    End Sub

    Private Sub EngrenagensDeRecâmbioToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EngrenagensDeRecâmbioToolStripMenuItem.Click
        Engrenagens_de_recambio.Visible = True
    End Sub

    ''' <summary>
    ''' Toggling this option only flags Button5 red and visible, as diameter edits do. Nothing is
    ''' recomputed here.
    ''' </summary>
    Private Sub TransNormc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransNormc.CheckedChanged
        Button5.Visible = True
        Button5.ForeColor = Color.Red

    End Sub

    Private Sub ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem.Click
        Angulo_da_helice_em_um_diam_qualquer.Visible = True
    End Sub

    Private Sub PreferênciasToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreferênciasToolStripMenuItem.Click
        Preferencias.Visible = True
    End Sub

    Private Sub SSo1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSo1c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Espessura circular 1 = " & SSo1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub SSo2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSo2c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Espessura circular 2 = " & SSo2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub SSe1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSe1c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Espessura cordal diâm. externo 1 = " & SSe1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub SSe2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SSe2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Espessura cordal diâm. externo 2 = " & SSe2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DB1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DB1c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Diâmetro de base 1 = " & DB1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()

        End If

    End Sub

    Private Sub DB2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DB2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Diâmetro de base 2 = " & DB2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub RP1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RP1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Raio do pé 1 = " & RP1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub RP2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RP2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Raio do pé 2 = " & RP2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub MM1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MM1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Medida sobre pinos 1 = " & MM1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub MM2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MM2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Medida sobre pinos 2 = " & MM2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub W1c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles W1c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Medida sobre dentes 1 = " & W1c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub W2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles W2c.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Medida sobre dentes 2 = " & W2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub FPD2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FPD2c.DoubleClick


        If logonoff = 1 Then
            logrd = logrd & "Fator dedendum 2 = " & FPD2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Acts only after the first calculation. It turns Calcular into a red Recalcular button,
    ''' highlights FPD2c in yellow and clears mudaDI2. It calls invalida_z2_1 only while
    ''' ligainvalida is 1, so an update coming from DI2c_TextChanged, which zeroes that flag first,
    ''' skips it.
    ''' </summary>
    Private Sub FPD2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FPD2c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            FPD2c.BackColor = Color.Yellow
            mudaDI2 = 0
            If ligainvalida = 1 Then
                invalida_z2_1()
            End If

        End If

    End Sub

    Private Sub apfc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles apfc.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Ângulo de pressão frontal = " & apfc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub passoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles passoc.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Passo circular = " & passoc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub MFc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MFc.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Módulo frontal = " & MFc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub passofc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles passofc.DoubleClick

        If logonoff = 1 Then
            logrd = logrd & "Passo frontal = " & passofc.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub

    Private Sub FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem.Click
        X_pela_EC.Visible = True
    End Sub
End Class
