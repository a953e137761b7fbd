Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' Especiais → Sem fim e Coroa. Worked example used below (set 1): ratio 20, 2 starts, centre
''' distance 100, worm pitch diameter 40, pressure angle 20°, X = 0, no clearances:
''' wheel pitch diameter (100 − 40/2) × 2 = 160, 2 × 20 = 40 teeth, pitch 160π/40 = 12,566, so the
''' axial (frontal) module is 4; lead 2 × 12,566 = 25,133, tan β = 25,133 / (40π) = 0,2, β = 11,310°;
''' normal module 4 × cos β = 3,922; worm tip 40 + 2×4 = 48, root 40 − 2,5×4 = 30; wheel tip
''' 160 + 2×4 = 168, root 160 − 2,5×4 = 150; real centre distance 160/2 + 40/2 = 100;
''' clearances 100 − 15 − 84 = 1 and 100 − 24 − 75 = 1.
''' </summary>
Public Class Sem_fim_e_Coroa_Tests

    ''' <summary>Opens the window from Folha1's menu, runs the steps with a licence's serial, and
    ''' closes it again, putting back the globals the steps may have moved.</summary>
    Private Shared Sub Na_janela_sf(passos As Action(Of Sem_fim_e_Coroa), Optional licenca As Boolean = True)
        ' The menu click, the steps and the closing all run inside one Na_janela call, so any
        ' message box raised in them is answered and recorded in Mensagens.
        Na_janela(Sub()
                      ' caminhosf is saved before opening, because saving or opening a file in
                      ' another folder moves it; Finally restores it together with nomesf.
                      Dim pasta = caminhosf
                      Forms.Folha1.CálculoToolStripMenuItem.PerformClick()
                      Dim f = Forms.Sem_fim_e_Coroa
                      ' The serial is set only after the menu click, so the window's Load runs
                      ' under whatever serial was already in force, and only the steps see
                      ' SF-TESTE.
                      If licenca Then serial = "SF-TESTE"
                      Try
                          passos(f)
                      Finally
                          serial = "DEMO"
                          ' Sair closes the window the way a user would, so FormClosed runs. A
                          ' window the steps already closed is skipped by the IsDisposed check.
                          If Not f.IsDisposed Then f.SairToolStripMenuItem.PerformClick()
                          caminhosf = pasta
                          ' nomesf goes back to "Semfim" because Salvar replaces it with the saved
                          ' file's name, as the save test checks.
                          nomesf = "Semfim"
                      End Try
                  End Sub)
    End Sub

    Private Shared Sub Conjunto_1(f As Sem_fim_e_Coroa)
        ' Only these five inputs are typed. X, the clearances and the other boxes keep what Load
        ' or an earlier step put there, so a change made before this call survives it.
        f.Relacaoc.Text = "20" : f.Nentradasc.Text = "2" : f.ECc.Text = "100" : f.DPSFc.Text = "40" : f.Alfac.Text = "20"
        ' Button1 is Calcular. It refuses to run under the DEMO serial, as the next test shows.
        f.Button1.PerformClick()
    End Sub

    ''' <summary>Types the path into a file dialog's name box and presses Save/Open.</summary>
    Private Shared Sub Escolher(caminho_ As String)
        ' Outro_dialogo stays set until Na_janela ends, so every later non-message modal window in
        ' the same test gets this path. That is why tests call Escolher again before each dialog
        ' whose path must differ.
        Outro_dialogo = Sub(d As Form)
                            ' The file name box is taken to be the dialog's first ComboBox in
                            ' DropDown style. Pressing its AcceptButton confirms Save or Open.
                            d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = caminho_
                            CType(d.AcceptButton, Button).PerformClick()
                        End Sub
    End Sub

    Private Shared Function Caixas(c As Control) As IEnumerable(Of TextBox)
        ' The recursion walks every nested container, so boxes inside group boxes or panels are
        ' included: the container's own boxes first, then each child's subtree.
        Return c.Controls.OfType(Of TextBox)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(k) Caixas(k)))
    End Function

    <Fact>
    Public Sub Calcular_da_a_geometria_do_par()
        Na_janela_sf(Sub(f)
                         Conjunto_1(f)
                         ' No message box appears: set 1 is consistent and the serial is licensed.
                         Assert.Empty(Mensagens)
                         Assert.Equal("4,000", f.Mfc.Text)
                         Assert.Equal("12,566", f.Passoc.Text)
                         ' The lead is checked as the product of two globals left by the
                         ' calculation, 12,566 × 2 = 25,133, to three places as a number rather
                         ' than as text.
                         Assert.Equal(25.133, Passo_sf * Nentradas_sf, 3)
                         Assert.Equal("11,310", f.BETACOROAc.Text)
                         Assert.Equal("3,922", f.Mnc.Text)
                         ' DPSFc is an input, yet Calcular rewrites it to three places, turning
                         ' "40" into "40,000".
                         Assert.Equal("40,000", f.DPSFc.Text)
                         Assert.Equal("160,000", f.DPCOROAc.Text)
                         Assert.Equal("40,000", f.ZCOROAc.Text)
                         Assert.Equal("100,000", f.ECCc.Text)
                         Assert.Equal({"48,000", "30,000", "168,000", "150,000", "1,000", "1,000"},
                                      {f.DESFc.Text, f.DISFc.Text, f.DECOc.Text, f.DICOc.Text, f.F1SFC.Text, f.F2SFC.Text})
                         ' 5 + 3 pitches of 8 points for the worm, the same for the wheel's middle, 5 + 3 of 8 pairs.
                         Assert.Equal(384, File.ReadAllLines(caminhosf & "Matrix_SFCO.txt").Length)
                         Assert.True(f.Button3.Visible)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Calcular_e_Pesquisar_recusam_na_licenca_DEMO()
        Na_janela_sf(Sub(f)
                         serial = "DEMO"
                         ' FileInfo.Length throws when the file is missing, so a length of 0 also
                         ' proves that Load's empty Matrix_SFCO.txt is still there after the
                         ' refusal.
                         f.Button1.PerformClick()
                         Assert.Equal({"Você precisa comprar a licença para usar essa função"}, Mensagens)
                         Assert.Equal("", f.Mfc.Text)
                         Assert.Equal(0, New FileInfo(caminhosf & "Matrix_SFCO.txt").Length)
                         ' Pesquisar shows only after a calculation: make one with a licence, then lose it.
                         serial = "SF-TESTE"
                         Conjunto_1(f)
                         serial = "DEMO"
                         ' Na_janela empties Mensagens only before the steps, so without this the
                         ' first refusal would still be counted below.
                         Mensagens.Clear()
                         f.Mnc.Text = "3,9"
                         f.Button3.PerformClick()
                         Assert.Equal({"Você precisa comprar a licença para usar essa função"}, Mensagens)
                         ' ECc still shows the calculation's "100,000", so the refused Pesquisar
                         ' moved nothing.
                         Assert.Equal("100,000", f.ECc.Text)
                     End Sub, licenca:=False)
    End Sub

    ''' <summary>Target 3,9: centre distance 99,5268 (4732 steps of 0,0001, the 4733rd attempt) gives wheel pitch
    ''' diameter 159,0536, transverse module 3,9763, tan β = 3,9763×2/40, β = 11,245°, normal module
    ''' 3,9763 × cos β = 3,9000. Target 2 lies beyond the 10 mm the search may move.</summary>
    <Theory>
    <InlineData("3,9", "Módulo alcançado depois de 4733 tentativas.", "99,5268", "3,9000")>
    <InlineData("2", "Módulo não alcançado. Tente um valor mais próximo.", "100,000", "3,922")>
    Public Sub Pesquisar_busca_o_entre_centros_do_modulo_desejado(alvo As String, mensagem As String, entre_centros As String, modulo As String)
        Na_janela_sf(Sub(f)
                         Conjunto_1(f)
                         ' The target normal module is typed into Mnc, a result box, which
                         ' Pesquisar then reads as its goal.
                         f.Mnc.Text = alvo
                         f.Button3.PerformClick()
                         Assert.Equal({mensagem}, Mensagens)
                         ' On success ECc shows four places: 100 − 4732 × 0,0001 = 99,5268. On
                         ' failure ECc and Mnc keep the calculation's three-place values, showing
                         ' nothing was changed.
                         Assert.Equal(entre_centros, f.ECc.Text)
                         Assert.Equal(modulo, f.Mnc.Text)
                     End Sub)
    End Sub

    ''' <summary>Button2 with centre distance 100: 100^0,875 = 56,234, halved 28,117, over 1,07 52,555.</summary>
    <Fact>
    Public Sub Botoes_de_ajuda_dao_angulos_e_diametros_recomendados()
        Na_janela_sf(Sub(f)
                         ' Fecha_dialogos answers each box with OK, so both clicks return and
                         ' exactly two texts are left. With licenca:=False, these help buttons are
                         ' shown to need no licence.
                         f.Button4.PerformClick()
                         f.Button2.PerformClick()
                         Assert.Equal(2, Mensagens.Count)
                         Assert.StartsWith("Ângulos de pressão normalizados.", Mensagens(0))
                         Assert.Contains("14,5", Mensagens(0))
                         Assert.Contains("Diâm. mínimo = 28,117", Mensagens(1))
                         Assert.Contains("Diâm. máximo = 52,555", Mensagens(1))
                     End Sub, licenca:=False)
    End Sub

    ''' <summary>Worm tip set by hand to 49: clearance F2 = 100 − 49/2 − 150/2 = 0,5.</summary>
    <Fact>
    Public Sub Ajustar_e_zerar_diametros()
        Na_janela_sf(Sub(f)
                         Conjunto_1(f)
                         ' Button5 unlocks the diameter boxes for editing; DESFc stops being
                         ' ReadOnly.
                         f.Button5.PerformClick()
                         Assert.False(f.DESFc.ReadOnly)
                         f.DESFc.Text = "49"
                         ' Recalculating keeps the typed tip of 49 instead of recomputing 48. Only
                         ' the clearance that depends on it moves, F2 from 1 to 0,5, and Button6
                         ' becomes available.
                         f.Button1.PerformClick()
                         Assert.Equal("49,000", f.DESFc.Text)
                         Assert.Equal("0,500", f.F2SFC.Text)
                         Assert.True(f.Button6.Enabled)
                         ' Button6 restores the standard tip 48 and disables itself.
                         f.Button6.PerformClick()
                         Assert.Equal("48,000", f.DESFc.Text)
                         Assert.False(f.Button6.Enabled)
                         ' Zerar leaves Calcular disabled: the user retypes an input to recalculate.
                         f.TextBox2.Text = "0"
                         f.Button1.PerformClick()
                         ' With the tip back at 48, F2 returns to 1,000.
                         Assert.Equal("1,000", f.F2SFC.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_e_Abrir_devolvem_as_mesmas_entradas_e_resultados()
        Na_janela_sf(Sub(f)
                         Dim arquivo = caminhosf & "teste_sf.sfcrdt"
                         ' The old file is deleted first, so a file left by an aborted run cannot
                         ' satisfy the line count.
                         File.Delete(arquivo)
                         Conjunto_1(f)
                         ' X and the radio choice are moved off their opening state, so the round
                         ' trip proves they are saved and not merely defaulted.
                         f.XCOROAC.Text = "0,5"
                         f.RadioButton1.Checked = True
                         f.Button1.PerformClick()
                         ' Every text box is snapshotted by Name after the recalculation.
                         ' ToDictionary throws on a duplicate name, so names must be unique.
                         Dim antes = Caixas(f).ToDictionary(Function(t) t.Name, Function(t) t.Text)
                         Escolher(arquivo)
                         f.SalvarToolStripMenuItem.PerformClick()
                         ' nomesf holds only the file name, not the folder.
                         Assert.Equal("teste_sf.sfcrdt", nomesf)
                         Assert.Equal(74, File.ReadAllLines(arquivo).Length)
                         ' Closing and reopening through the menu yields a new default instance,
                         ' so every value checked after Abrir must come from the file.
                         f.SairToolStripMenuItem.PerformClick()
                         Forms.Folha1.CálculoToolStripMenuItem.PerformClick()
                         f = Forms.Sem_fim_e_Coroa
                         Escolher(arquivo)
                         f.AbrirToolStripMenuItem.PerformClick()
                         Assert.True(f.RadioButton1.Checked)
                         ' This pins the comparison at 35 boxes, since "log" is left out of the
                         ' loop.
                         Assert.Equal(35, antes.Count - 1)
                         For Each caixa In Caixas(f).Where(Function(t) t.Name <> "log")
                             ' The name is prefixed on both sides, so a failure shows which box
                             ' differs.
                             Assert.Equal(caixa.Name & " = " & antes(caixa.Name), caixa.Name & " = " & caixa.Text)
                         Next
                         ' The pair saved as Frontal, opened after the Normal file, ticks Frontal again.
                         Dim frontal = caminhosf & "teste_sf_frontal.sfcrdt"
                         f.RadioButton2.Checked = True
                         f.Button1.PerformClick()
                         ' The wheel tip from the Frontal calculation is kept to compare after the
                         ' file is reopened.
                         Dim externo = f.DECOc.Text
                         Escolher(frontal)
                         f.SalvarComoToolStripMenuItem.PerformClick()
                         Escolher(arquivo)
                         ' Opening the Normal file first ticks RadioButton1, so finding
                         ' RadioButton2 ticked after the next Abrir proves the choice came from
                         ' the Frontal file.
                         f.AbrirToolStripMenuItem.PerformClick()
                         Escolher(frontal)
                         f.AbrirToolStripMenuItem.PerformClick()
                         Assert.True(f.RadioButton2.Checked)
                         f.Button1.PerformClick()
                         ' Recalculating from the reopened inputs must give the same wheel tip as
                         ' before saving.
                         Assert.Equal(externo, f.DECOc.Text)
                         File.Delete(arquivo) : File.Delete(frontal)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_resultados_escreve_o_relatorio_texto()
        Na_janela_sf(Sub(f)
                         Dim relatorio = caminhosf & "teste_sf.txt"
                         File.Delete(relatorio)
                         Conjunto_1(f)
                         ' Cancelling the save dialog must write nothing and raise no message.
                         Outro_dialogo = Sub(d) d.DialogResult = DialogResult.Cancel
                         f.SalvarResultadosToolStripMenuItem.PerformClick()
                         Assert.Empty(Mensagens)
                         Escolher(relatorio)
                         f.SalvarResultadosToolStripMenuItem.PerformClick()
                         Assert.Equal({"Arquivo texto de resultados criado com sucesso."}, Mensagens)
                         Dim linhas = File.ReadAllLines(relatorio)
                         ' Report lines pad each label to a fixed width before ": value", so the
                         ' whole line is matched.
                         Assert.Contains("Diâmetro primitivo                   : 160,000", linhas)
                         Assert.Contains("Entre centros Real                   : 100,000", linhas)
                         Assert.Contains("Módulo frontal                       : 4,000", linhas)
                         Mensagens.Clear()
                         ' Changing Alfac after the calculation makes the results stale, so saving
                         ' is refused with one message.
                         f.Alfac.Text = "25"
                         f.SalvarResultadosToolStripMenuItem.PerformClick()
                         Assert.Equal({"Dados desatualizados. Atualize os valores do cálculo antes de salvar"}, Mensagens)
                         File.Delete(relatorio)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Visualizar_impressao_mostra_o_relatorio()
        Na_janela_sf(Sub(f)
                         ' Before any calculation, the print text is empty and the preview is
                         ' refused.
                         f.VisualizarImpressãoToolStripMenuItem.PerformClick()
                         Assert.Equal({"Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o relatório."}, Mensagens)
                         Conjunto_1(f)
                         Dim mostrado As Form = Nothing
                         ' The handler records which dialog was shown and cancels it, so
                         ' ShowDialog returns and the steps go on.
                         Outro_dialogo = Sub(d)
                                             mostrado = d
                                             d.DialogResult = DialogResult.Cancel
                                         End Sub
                         f.VisualizarImpressãoToolStripMenuItem.PerformClick()
                         Assert.Same(f.PrintPreviewDialog2, mostrado)
                         Assert.Same(f.PrintDocument2, f.PrintPreviewDialog2.Document)
                         ' printdoc pads its labels to a narrower width than the text report does.
                         Assert.Contains("Diâmetro primitivo              : 160,000", printdoc)
                     End Sub)
    End Sub

    ''' <summary>No printer here: Print goes as far as the platform's InvalidPrinterException; the
    ''' page itself is drawn by PrintDocument2's PrintPage handler, raised here on a bitmap.</summary>
    <Fact>
    Public Sub Imprimir_desenha_o_relatorio_na_pagina()
        Na_janela_sf(Sub(f)
                         Conjunto_1(f)
                         ' Only the missing-printer exception is swallowed. printdoc has been
                         ' filled by then, as the next check shows.
                         Try
                             f.ImprimirToolStripMenuItem.PerformClick()
                         Catch ex As InvalidPrinterException
                         End Try
                         Assert.Contains("Módulo normal                   : 3,922", printdoc)
                         Using pagina As New Bitmap(850, 1100), g = Graphics.FromImage(pagina)
                             g.Clear(Color.White)
                             ' OnPrintPage is protected, so it is invoked by reflection. It raises
                             ' the PrintPage handlers with a Graphics drawn on the bitmap, margins
                             ' at (100, 100) sized 650 × 900.
                             GetType(PrintDocument).GetMethod("OnPrintPage", BindingFlags.Instance Or BindingFlags.NonPublic).
                                 Invoke(f.PrintDocument2, {New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)})
                             ' Of the 300 columns from x 100 to 399, this counts those with at
                             ' least one dark pixel (red under 128) in rows 100 to 799, and more
                             ' than 100 are required.
                             Dim tinta = Enumerable.Range(100, 300).Count(Function(x) Enumerable.Range(100, 700).Any(Function(y) pagina.GetPixel(x, y).R < 128))
                             Assert.True(tinta > 100, "colunas com texto: " & tinta)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub Janela_Preview_desenha_coroa_e_sem_fim()
        Na_janela_sf(Sub(f)
                         Conjunto_1(f)
                         Try
                             ' Ticking analisegeoSF shows Preview and sets the global PrevSFCO to
                             ' 2.
                             f.analisegeoSF.Checked = True
                             Assert.True(Forms.Preview.Visible)
                             Assert.Equal(2, PrevSFCO)
                             ' Button3 draws into PictureBox2. Every second pixel in each
                             ' direction is sampled, and more than 50 of the samples must be
                             ' exactly black.
                             Forms.Preview.Button3.PerformClick()
                             Dim imagem = CType(Forms.Preview.PictureBox2.Image, Bitmap)
                             Dim pretos = 0
                             For x = 0 To imagem.Width - 1 Step 2
                                 For y = 0 To imagem.Height - 1 Step 2
                                     If imagem.GetPixel(x, y).ToArgb() = Color.Black.ToArgb() Then pretos += 1
                                 Next
                             Next
                             Assert.True(pretos > 50, "pontos pretos do sem fim: " & pretos)
                         Finally
                             ' Finally undoes both the tick and Button3's state, so a failed
                             ' assertion cannot leave Preview open or its button disabled for
                             ' later tests.
                             f.analisegeoSF.Checked = False
                             Forms.Preview.Button3.Enabled = True
                         End Try
                         Assert.False(Forms.Preview.Visible)
                     End Sub)
    End Sub

    <Fact>
    Public Sub Notas_do_calculo_registram_o_campo_clicado()
        Na_janela_sf(Sub(f)
                         ' logrd is saved because the note written below is appended to it;
                         ' Finally puts it back.
                         Dim anterior = logrd
                         Try
                             f.LOGinicioSF.Checked = True
                             Assert.True(Forms.LOGONOFFFORM.Visible)
                             ' OnDoubleClick is protected, so it is raised by reflection. No
                             ' calculation ran, so the note carries ECc's text as the window
                             ' opened, "100".
                             GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.ECc, {EventArgs.Empty})
                             Assert.EndsWith("Sem Fim e Coroa - Entre centros teórico = 100" & Environment.NewLine, Forms.LOGONOFFFORM.LOGRDC.Text)
                         Finally
                             f.LOGinicioSF.Checked = False
                             logrd = anterior
                         End Try
                         Assert.False(Forms.LOGONOFFFORM.Visible)
                         ' Unticking LOGinicioSF hides the notes window and sets logonoff back to
                         ' 0.
                         Assert.Equal(0, logonoff)
                     End Sub, licenca:=False)
    End Sub

    <Theory>
    <InlineData("Relacaoc", "a"c, True)>
    <InlineData("Relacaoc", "-"c, True)>
    <InlineData("Relacaoc", ","c, False)>
    <InlineData("XCOROAC", "-"c, False)>
    <InlineData("Nentradasc", ","c, True)>
    Public Sub Campos_de_entrada_recusam_teclas_que_nao_sao_numero(campo As String, tecla As Char, recusada As Boolean)
        Na_janela_sf(Sub(f)
                         ' Controls.Find with True searches nested containers, and Single requires
                         ' exactly one box with that name.
                         Dim caixa = f.Controls.Find(campo, True).Single()
                         Dim e As New KeyPressEventArgs(tecla)
                         ' Invoking OnKeyPress raises the box's KeyPress handlers; Handled True
                         ' means the key is refused. The cases show the minus sign allowed only in
                         ' XCOROAC and the comma refused in Nentradasc.
                         GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(caixa, {e})
                         Assert.Equal(recusada, e.Handled)
                     End Sub, licenca:=False)
    End Sub

    ''' <summary>Load empties Matrix_SFCO.txt in the program's folder and FormClosed deletes it,
    ''' with or without a calculation between.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Fechar_e_abrir_de_novo(com_calculo As Boolean)
        Na_janela_sf(Sub(f)
                         Dim matriz = caminhosf & "Matrix_SFCO.txt"
                         ' Load left Matrix_SFCO.txt present but empty, 0 bytes.
                         Assert.Equal(0, New FileInfo(matriz).Length)
                         If com_calculo Then Conjunto_1(f)
                         f.SairToolStripMenuItem.PerformClick()
                         Assert.True(f.IsDisposed)
                         ' FormClosed removed the file whether or not a calculation had written to
                         ' it.
                         Assert.False(File.Exists(matriz))
                         Forms.Folha1.CálculoToolStripMenuItem.PerformClick()
                         ' Reopening after Sair gives a new default instance, whose Load empties
                         ' the file again.
                         Assert.NotSame(f, Forms.Sem_fim_e_Coroa)
                         Assert.True(Forms.Sem_fim_e_Coroa.Visible)
                         Assert.Equal(0, New FileInfo(matriz).Length)
                         Assert.Equal(caminhosf & "Semfim.sfcrdt", Forms.Sem_fim_e_Coroa.Text)
                         ' An empty DESFc shows no result carried over from the closed window.
                         Assert.Equal("", Forms.Sem_fim_e_Coroa.DESFc.Text)
                     End Sub)
    End Sub

    ''' <summary>Saving through the dialog elsewhere moves caminhosf (under Mono to "", the path
    ''' holding no backslash), where no calculation has written Matrix_SFCO.txt: closing must work.</summary>
    <Fact>
    Public Sub Fechar_depois_de_salvar_em_outra_pasta()
        Na_janela_sf(Sub(f)
                         ' A Guid makes the folder unique, so runs cannot collide.
                         Dim outra = Path.Combine(Path.GetTempPath(), "semfim_outra_" & Guid.NewGuid().ToString("N"))
                         Directory.CreateDirectory(outra)
                         Try
                             Escolher(Path.Combine(outra, "par.sfcrdt"))
                             f.SalvarComoToolStripMenuItem.PerformClick()
                             ' After Salvar como, caminhosf & nomesf names the saved file, however
                             ' caminhosf was split.
                             Assert.True(File.Exists(caminhosf & nomesf))
                             ' Sair must close without error even though Matrix_SFCO.txt does not
                             ' exist at the new caminhosf.
                             f.SairToolStripMenuItem.PerformClick()
                             Assert.True(f.IsDisposed)
                         Finally
                             ' The recursive delete removes the saved file with the folder;
                             ' Na_janela_sf then restores caminhosf.
                             Directory.Delete(outra, True)
                         End Try
                     End Sub)
    End Sub
End Class
