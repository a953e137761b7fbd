' Event handlers for the main gear calculation form: they read the input text boxes into shared
' variables, check ranges, run the recalculation, unlock measurement fields for adjustment, open
' and save files, print and log values. The primecalc flag links the handlers. While it is 1,
' editing MNc or Z1c marks Calcular red and invalidates earlier results. Calcular and the
' file-open handler clear it while they rewrite boxes in code, and set it back afterwards. The
' muda and MudaCh flags are zeroed by those TextChanged handlers and set again after a file is
' loaded, so the order of these assignments matters.
Partial Public Class Folha1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every input box into its shared variable before any check runs, so values stay
    ''' assigned even if validation later exits. Angles are converted from degrees to radians.
    ''' evoalfa is the involute function tan α − α; for α = 20°, 0.36397 − 0.34907 ≈ 0.0149.
    ''' </summary>
    Private Sub Calcular_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Calcular.Click
        verifica()
        Mn = MNc.Text
        Z1 = Z1c.Text
        Z2 = Z2c.Text
        Alfa = Alfac.Text
        Alfarad = Alfa * Math.PI / 180
        Beta = Betac.Text
        Betarad = Beta * Math.PI / 180
        Ec = ECc.Text
        X1 = X1c.Text
        X2 = X2c.Text
        evoalfa = Math.Tan(Alfarad) - Alfarad
        casa = casac.Text
        CompEng = CompEngc.Text

        ' primecalc is saved and cleared because reformatting the boxes fires MNc_TextChanged and
        ' Z1c_TextChanged. With primecalc at 1, those handlers would reset the addendum and
        ' dedendum factors to the preference values and invalidate results. It is restored only if
        ' it was 1 on entry.
        Dim eraprimecalc As Boolean = (primecalc = 1)
        primecalc = 0
        ' FormatNumber rounds to casa decimal places without digit grouping, so the text still
        ' converts back to a number. With casa = 3, the text 2 becomes 2.000 or 2,000, depending
        ' on the regional separator.
        MNc.Text = FormatNumber(MNc.Text, casa, , , TriState.False)
        Z1c.Text = FormatNumber(Z1c.Text, casa, , , TriState.False)
        Z2c.Text = FormatNumber(Z2c.Text, casa, , , TriState.False)
        Alfac.Text = FormatNumber(Alfac.Text, casa, , , TriState.False)
        Betac.Text = FormatNumber(Betac.Text, casa, , , TriState.False)
        ECc.Text = FormatNumber(ECc.Text, casa, , , TriState.False)
        X1c.Text = FormatNumber(X1c.Text, casa, , , TriState.False)
        X2c.Text = FormatNumber(X2c.Text, casa, , , TriState.False)
        CompEngc.Text = FormatNumber(CompEngc.Text, casa, , , TriState.False)
        If eraprimecalc Then primecalc = 1
        ' These factors are read after the reformatting and are not themselves reformatted.
        AD1 = AD1c.Text
        AD2 = AD2c.Text
        FPD = FPDc.Text
        FPD2 = FPD2c.Text
        FE1 = FE1c.Text
        FE2 = FE2c.Text
        FRP = FRPc.Text
        DivF = DivFc.Text

        ' Each failed range check shows a message and leaves before recalc_apos_abre_2, so earlier
        ' results and flags are kept. Because of the restore above, primecalc is already back to
        ' its entry value.
        If AD1 < 0.05 Or AD1 > 2 Then MsgBox("Valor Fator adendum roda1 deve estar entre 0.05 e 2") : Exit Sub
        If AD2 < 0.05 Or AD2 > 2 Then MsgBox("Valor Fator adendum roda2 deve estar entre 0.05 e 2") : Exit Sub
        If FPD < 0.2 Or FPD > 2 Then MsgBox("Valor Fator dedendum deve estar entre 0.2 e 2") : Exit Sub
        If FPD2 < 0.2 Or FPD2 > 2 Then MsgBox("Valor Fator dedendum deve estar entre 0.2 e 2") : Exit Sub
        If FRP < 0.1 Or FRP > 0.5 Then MsgBox("Valor Fator do raio do pé do dente deve estar entre 0.1 e 0.3") : Exit Sub
        If Z1 < 3 Then MsgBox("Número de dentes da roda 1 não pode ser menor que 3") : Exit Sub
        If Z2 < 3 Then MsgBox("Número de dentes da roda 2 não pode ser menor que 3") : Exit Sub

        ' When Internayes is 2, gear 1 is internal and must have more teeth. Z1 = 60 with Z2 = 20
        ' passes, but Z1 = 20 with Z2 = 20 stops here.
        If Internayes = 2 Then
            If Z1 <= Z2 Then MsgBox("O número de dentes da engrenagem Interna deve ser maior que o número de dentes da engrenagem externa. ") : Exit Sub
        End If

        ' recalc_apos_abre_2 computes the results and valida runs on them. Only after both succeed
        ' is primecalc set to 1, so later edits mark the results as stale.
        recalc_apos_abre_2()
        valida()
        ligainvalida = 1
        primecalc = 1
        salvofinal = 0
        ' A factor box is shown in silver when its value equals the preference value it was
        ' compared against.
        If FPD = Preferencia5 Then FPDc.BackColor = Color.Silver
        If FPD2 = Preferencia5 Then FPD2c.BackColor = Color.Silver
        If AD1 = Preferencias.TextBox1.Text Then AD1c.BackColor = Color.Silver
        If AD2 = Preferencias.TextBox1.Text Then AD2c.BackColor = Color.Silver
        ' Ajustar appears only after a calculation that passed all checks. textoinvalido is 1 here
        ' and becomes 2 once Ajustar is used.
        Ajustar.Visible = True
        textoinvalido = 1
    End Sub
    ''' <summary>
    ''' Makes the measurement boxes of both gears editable in black text: tip and root diameters,
    ''' pin diameters, NZ and Diainich. It shows Button5 in red and relabels Calcular as Recalcular
    ''' Total. Ajustar then hides itself until the next successful Calcular.
    ''' </summary>
    Private Sub Ajustar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ajustar.Click
        verifica()
        DE1c.Enabled = True
        DI1c.Enabled = True
        DE1c.ReadOnly = False
        DI1c.ReadOnly = False
        DE1c.ForeColor = Color.Black
        DI1c.ForeColor = Color.Black
        DE2c.Enabled = True
        DI2c.Enabled = True
        DE2c.ReadOnly = False
        DI2c.ReadOnly = False
        DE2c.ForeColor = Color.Black
        DI2c.ForeColor = Color.Black

        Dpino1c.Enabled = True
        Dpino1c.ReadOnly = False
        Dpino1c.ForeColor = Color.Black
        Dpino2c.Enabled = True
        Dpino2c.ReadOnly = False
        Dpino2c.ForeColor = Color.Black

        NZ1c.ForeColor = Color.Black
        NZ1c.Enabled = True
        NZ1c.ReadOnly = False
        NZ2c.ForeColor = Color.Black
        NZ2c.Enabled = True
        NZ2c.ReadOnly = False

        Diainich1c.ForeColor = Color.Black
        Diainich1c.Enabled = True
        Diainich1c.ReadOnly = False
        Diainich2c.ForeColor = Color.Black
        Diainich2c.Enabled = True
        Diainich2c.ReadOnly = False


        Button5.ForeColor = Color.Red
        Button5.Visible = True
        Calcular.Enabled = True
        Calcular.ForeColor = Color.Red
        Calcular.Visible = True
        Calcular.Text = "Recalcular Total"
        Ajustar.Visible = False
        Calcular.Focus()
        salvofinal = 0
        textoinvalido = 2
    End Sub

    Private Sub EvolventeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        Evolvente.Visible = True
    End Sub
    ''' <summary>
    ''' A DEMO serial stops the handler before anything changes. Unchecking zeros both the X1c/X2c
    ''' boxes and the X1/X2 variables, so the next Calcular reads 0. ECc stays enabled in both
    ''' branches.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox3.CheckedChanged
        If serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
            Exit Sub
        End If
        If (CheckBox3.Checked = True) Then
            X1c.Enabled = True
            X2c.Enabled = True
            ECc.Enabled = True

        Else
            X1c.Text = 0
            X2c.Text = 0
            X1c.Enabled = False
            X2c.Enabled = False
            ECc.Enabled = True
            X1 = 0
            X2 = 0
        End If
    End Sub

    ''' <summary>
    ''' Each of these menu items only makes the matching form visible.
    ''' </summary>
    Private Sub DiâmetroDoPinoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DiâmetroDoPinoToolStripMenuItem.Click
        Diametro_do_pino.Visible = True
    End Sub

    Private Sub NúmeroDeDentesAMedirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NúmeroDeDentesAMedirToolStripMenuItem.Click
        Dentes_a_medir.Visible = True
    End Sub

    Private Sub MedidaSobreDentesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MedidaSobreDentesToolStripMenuItem.Click
        Medida_sobre_dentes.Visible = True
    End Sub

    Private Sub FatorXDistânciaWToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FatorXDistânciaWToolStripMenuItem.Click
        Fator_X_pela_Medida_sobre_Dentes.Visible = True
    End Sub

    Private Sub NúmeroMínimoDeDentesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NúmeroMínimoDeDentesToolStripMenuItem.Click
        Numero_minimo_de_dentes.Visible = True
    End Sub

    Private Sub FatorXEspessraCircularToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FatorXEspessraCircularToolStripMenuItem.Click
        Fator_X_pela_espessura_circular.Visible = True
    End Sub

    ''' <summary>
    ''' The point list shown is the current diamtextoglobal text, copied when the box is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ptos_evo_CkBox1.CheckedChanged
        If ptos_evo_CkBox1.Checked = True Then
            LOGform.Visible = True
            LOGform.Lista_de_pontos.Text = diamtextoglobal
        Else : LOGform.Visible = False
        End If
    End Sub

    Private Sub SobreORodaDentadaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SobreORodaDentadaToolStripMenuItem.Click
        Sobre_o_Roda_Dentada.Visible = True
    End Sub

    ''' <summary>
    ''' The chosen path is split by Achacaminho and Achanome into caminho and nomearq. nomearqtxt is
    ''' that name with .txt appended. The title bar is updated before Gravar_arquivo runs.
    ''' </summary>
    Private Sub SalvarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvarToolStripMenuItem.Click
        If nomearq <> "roda" Then   'se já existe um arquivo grava sem perguntar nome
            Gravar_arquivo()
            Exit Sub
        End If ' Se nãotem nome de arquivo abre janela de nome
        Dim st As String
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        st = SaveFileDialog1.FileName
        caminho = Achacaminho(st)
        nomearq = Achanome(st)
        nomearqtxt = nomearq & ".txt"
        Me.Text = "Roda dentada - " & nomearq
        Gravar_arquivo()
    End Sub

    ''' <summary>
    ''' DivF is re-read from its box first, so a division value typed after the last Calcular is
    ''' used for the flank points.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        verifica()
        DivF = DivFc.Text

        ptos_flanco_2()  'calcula pontos evolvente

        Button5.ForeColor = Color.Black
        Button5.Visible = False
    End Sub

    ''' <summary>
    ''' After Ler_arquivo fills the shared variables, they are written into the boxes and
    ''' reformatted. The change flags are set, the internal or external layout is chosen, and
    ''' recalc_apos_abre_2 and valida run. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub AbrirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AbrirToolStripMenuItem.Click
        Dim st As String
        OpenFileDialog1.InitialDirectory = caminho
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            st = OpenFileDialog1.FileName
            caminho = Achacaminho(st)
            nomearq = Achanome(st)
            Me.Text = "Roda dentada - " & nomearq
            Ler_arquivo()
            ' A module above 100 stops the load before any box is filled, with primecalc still at
            ' its previous value.
            If Mn > 100 Then MsgBox("Arquivo da versão 2.0.0.25 ou inferior. Favor mudar o Windows para trabalhar para ponto como divisor decimal. Acesse painel de controle, opções regionais, setagens adicionais.") : Exit Sub
            ' Cleared here so that filling the text boxes below does not fire the TextChanged
            ' handlers' recalculation path, which would reset the loaded addendum and dedendum factors
            ' to the preference values. It is set back to 1 at the end.
            primecalc = 0
            MNc.Text = Mn
            Z1c.Text = Z1
            Z2c.Text = Z2
            Alfac.Text = Alfa
            Betac.Text = Beta
            ECc.Text = Ec
            X1c.Text = X1
            X2c.Text = X2
            FPDc.Text = FPD
            FE1c.Text = FE1
            FE2c.Text = FE2
            AD1c.Text = AD1
            AD2c.Text = AD2
            FRPc.Text = FRP
            casac.Text = casa
            FPD2c.Text = FPD2
            Dpino1c.Text = Dpino1
            Dpino2c.Text = Dpino2
            NZ1c.Text = NZ1
            NZ2c.Text = NZ2
            DivFc.Text = DivF
            Diainich1c.Text = Diainich1
            Diainich2c.Text = Diainich2
            CompEngc.Text = CompEng


            ' Only these eight boxes are reformatted here; CompEngc and the factor boxes keep the
            ' text written above.
            MNc.Text = FormatNumber(MNc.Text, casa, , , TriState.False)
            Z1c.Text = FormatNumber(Z1c.Text, casa, , , TriState.False)
            Z2c.Text = FormatNumber(Z2c.Text, casa, , , TriState.False)
            Alfac.Text = FormatNumber(Alfac.Text, casa, , , TriState.False)
            Betac.Text = FormatNumber(Betac.Text, casa, , , TriState.False)
            ECc.Text = FormatNumber(ECc.Text, casa, , , TriState.False)
            X1c.Text = FormatNumber(X1c.Text, casa, , , TriState.False)
            X2c.Text = FormatNumber(X2c.Text, casa, , , TriState.False)
            ' These flags must be set after the boxes are filled, because MNc_TextChanged and
            ' Z1c_TextChanged zero them whenever the text changes.
            mudanz1 = 1
            mudanz2 = 1
            mudapino1 = 1
            mudapino2 = 1
            mudaDE1 = 1
            mudaDE2 = 1
            mudaDI1 = 1
            mudaDI2 = 1
            ' MudaCh1 and MudaCh2 are 1 only when both Diainich values are nonzero. If either is
            ' 0, both flags become 0.
            If Diainich1 = 0 Or Diainich2 = 0 Then
                MudaCh1 = 0 : MudaCh2 = 0
            Else
                MudaCh1 = 1 : MudaCh2 = 1
            End If
            ' reserva2 from the file sets the second-gear check box, but a Z2 of 0 always leaves
            ' it unchecked.
            If reserva2 = 1 Then
                Roda2sim.Checked = True
            Else : Roda2sim.Checked = False
            End If
            If Z2 = 0 Then Roda2sim.Checked = False
            ' Internayes is normalised to 1 for any value other than 2. For an internal gear 1,
            ' its Diainich, chang, RP, NZ and W boxes are hidden.
            If Internayes = 2 Then
                ButtonR1EI.Text = "Interna"
                Internayes = 2
                Diainich1c.Visible = False
                chang1c.Visible = False
                RP1c.Visible = False
                NZ1c.Visible = False
                W1c.Visible = False
                titulo.Text = "Cálculo de engrenagens cilíndricas - Interna x Externa"
            Else
                ButtonR1EI.Text = "Externa"
                Internayes = 1
                Diainich1c.Visible = True
                chang1c.Visible = True
                RP1c.Visible = True
                NZ1c.Visible = True
                W1c.Visible = True
                titulo.Text = "Cálculo de engrenagens cilíndricas - Externa x Externa"
            End If

            recalc_apos_abre_2()
            ' This runs after recalc_apos_abre_2, so DE1 to DI2 end up holding DE1g to DI2g rather
            ' than anything the recalculation assigned.
            DE1 = DE1g
            DE2 = DE2g
            DI1 = DI1g
            DI2 = DI2g
            DE1c.Text = DE1
            DE2c.Text = DE2
            DI1c.Text = DI1
            DI2c.Text = DI2
            ' primecalc is set back to 1 only at the end, after all boxes hold their loaded
            ' values.
            valida()
            Button5.ForeColor = Color.Black
            Recalcular.Visible = False
            primecalc = 1
        End If

    End Sub

    ''' <summary>
    ''' Only the path, name and title are set here. Nothing is written, and nomearqtxt is left as it
    ''' was.
    ''' </summary>
    Private Sub NovoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NovoToolStripMenuItem.Click
        Dim st As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            caminho = SaveFileDialog1.FileName
            st = SaveFileDialog1.FileName
            caminho = Achacaminho(st)
            nomearq = Achanome(st)
            Me.Text = "Roda dentada - " & nomearq
            salvofinal = 0
        End If
    End Sub

    ''' <summary>
    ''' Always asks for a name, even when nomearq already holds one, then saves and shows Button5.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim st As String
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            st = SaveFileDialog1.FileName
            caminho = Achacaminho(st)
            nomearq = Achanome(st)
            nomearqtxt = nomearq & ".txt"
            Me.Text = "Roda dentada - " & nomearq
            Gravar_arquivo()
            Button5.ForeColor = Color.Black
            Button5.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Prepara_impressão_1 runs before the preview is built.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        Prepara_impressão_1()
        ' This disables and hides the first item (Print) on the preview dialog's toolbar: a ToolStrip
        ' under .NET, a ToolBar under Mono.
        For Each barra As ToolStrip In Me.PrintPreviewDialog1.Controls.OfType(Of ToolStrip)()
            barra.Items(0).Enabled = False
            barra.Items(0).[Visible] = False
        Next
        For Each barra As ToolBar In Me.PrintPreviewDialog1.Controls.OfType(Of ToolBar)()
            barra.Buttons(0).Enabled = False
            barra.Buttons(0).Visible = False
        Next

        PrintPreviewDialog1.Document = PrintDocument1
        ' Mono's preview leaves its own print controller on the document, so a later Imprimir would
        ' only draw a preview: the document's own controller is put back.
        Dim controlador = PrintDocument1.PrintController
        PrintPreviewDialog1.ShowDialog()
        PrintDocument1.PrintController = controlador
    End Sub

    ''' <summary>
    ''' Draws the footer Página n de total near the bottom and the text in printdoc at the top left.
    ''' With totpag = 2, page 1 prints printdoc and then sets it to printdoc2. Page 2 prints that
    ''' and resets pageNum to 1 and totpag to 2 for the next job.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim printFont As New Font("Courier New", 10, GraphicsUnit.Point)
        e.Graphics.DrawString("Página " & pageNum & " de " & totpag, printFont, Brushes.Black, 670, 980)


        e.Graphics.DrawString(printdoc, printFont, Brushes.Black, 100, 100)
        printFont.Dispose()

        If pageNum = totpag Then
            e.HasMorePages = False
            pageNum = 1
            totpag = 2
        Else
            e.HasMorePages = True
            pageNum = pageNum + 1
            printdoc = printdoc2
        End If

    End Sub

    ''' <summary>
    ''' When logonoff is 1, the module value is appended to logrd, the log box is refreshed and
    ''' scrolled to its end.
    ''' </summary>
    Private Sub MNc_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles MNc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Módulo = " & MNc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' pontodecimal picks the single separator allowed. At 1, a comma passes and a period is
    ''' blocked. At any other value, a period passes and a comma is blocked. Backspace and digits
    ''' pass in both cases, and every other key is discarded by setting Handled.
    ''' </summary>
    Private Sub MNc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MNc.KeyPress
        'permite pontos decimais, evita a colagem de texto
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then If pontodecimal <> 1 Then Exit Sub ' permite ponto
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then If pontodecimal = 1 Then Exit Sub ' permite virgula
        If Char.IsDigit(e.KeyChar) Then Exit Sub ' permite numeros
        e.Handled = True

    End Sub

    ''' <summary>
    ''' While primecalc is 1, a module change marks Calcular for recalculation. It puts back the
    ''' preference addendum and dedendum factors, overwriting any typed factors, and calls invalida.
    ''' Example with preferences of 1 and 1.25 and an internal gear: FPD becomes 1 and AD1 becomes
    ''' 1.25.
    ''' </summary>
    Private Sub MNc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MNc.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            FPD = Preferencias.TextBox2.Text
            FPD2 = Preferencias.TextBox2.Text
            AD1 = Preferencias.TextBox1.Text
            AD2 = Preferencias.TextBox1.Text
            ' An internal gear 1 keeps its addendum and dedendum swapped, as ButtonR1EI left them.
            If Internayes = 2 Then FPD = AD1 : AD1 = FPD2
            FPDc.Text = FPD
            FPD2c.Text = FPD2
            AD1c.Text = AD1
            AD2c.Text = AD2
            invalida()
        End If

        ' These resets run whatever primecalc is, so the load handler sets the flags again after
        ' filling the boxes. MudaCh is set to 2 here, while Z1c_TextChanged sets MudaCh1 to 0.
        mudapino1 = 0
        mudapino2 = 0
        mudaDE1 = 0
        mudaDE2 = 0
        mudaDI1 = 0
        mudaDI2 = 0
        MudaCh1 = 2
        MudaCh2 = 2
    End Sub

    ''' <summary>
    ''' Same logging as for the module box, with the tooth count of gear 1.
    ''' </summary>
    Private Sub Z1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Z1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Z1 = " & Z1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace are accepted, so the tooth count stays a whole number.
    ''' </summary>
    Private Sub Z1c_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z1c.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then Return ' permite que delete 
        If Char.IsDigit(e.KeyChar) Then Exit Sub ' permite numeros
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Invalida_Z1_1 is called instead of invalida, and only the gear 1 flags are reset. The
    ''' addendum and dedendum factors are left as they are.
    ''' </summary>
    Private Sub Z1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Z1c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Invalida_Z1_1()
        End If
        mudapino1 = 0
        mudanz1 = 0
        mudaDE1 = 0
        mudaDI1 = 0
        MudaCh1 = 0

    End Sub

    ''' <summary>
    ''' The manual is expected as a PDF in the folder held in caminhoajuda, which must end with a
    ''' path separator because the name is appended directly.
    ''' </summary>
    Private Sub AjudaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AjudaToolStripMenuItem1.Click
        System.Diagnostics.Process.Start(caminhoajuda & "Manual_do_usuario_v1.pdf")
    End Sub

End Class
