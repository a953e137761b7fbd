Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The windows Folha1 opens: print and print preview, the Preview drawing, the calculation log,
''' preferences, licences and the colour key (issue 4, jobs 7 to 11).
''' Worked example for every test: external pair m = 2, z1 = 30, z2 = 20, alpha = 20, beta = 0,
''' addendum 1, dedendum 1,167: d1 = 2 x 30 = 60, da1 = 60 + 2 x 2 = 64, df1 = 60 - 2 x 1,167 x 2 =
''' 55,332 (tooth height (64 - 55,332) / 2 = 4,334), d2 = 40, da2 = 44, a = (60 + 40) / 2 = 50.
''' </summary>
Public Class Folha1_janelas_Tests

    Private Shared Sub Calcula_par()
        With Forms.Folha1
            If Internayes = 2 Then .ButtonR1EI.PerformClick()
            .Roda2sim.Checked = True
            .casac.Text = "3"
            .MNc.Text = "2" : .Z1c.Text = "30" : .Z2c.Text = "20" : .Alfac.Text = "20" : .Betac.Text = "0"
            .ECc.Text = "0" : .X1c.Text = "0" : .X2c.Text = "0" : .FE1c.Text = "0" : .FE2c.Text = "0"
            .AD1c.Text = "1" : .AD2c.Text = "1" : .FPDc.Text = "1,167" : .FPD2c.Text = "1,167"
            .Calcular.PerformClick()
            Assert.Equal("64,000", .DE1c.Text)
        End With
    End Sub

    ''' <summary>Raises a control's own event (OnDoubleClick, OnMouseWheel...) as a user's action would.</summary>
    Private Shared Sub Dispara(alvo As Object, metodo As String, args As EventArgs)
        alvo.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing,
                                 {args.GetType()}, Nothing).Invoke(alvo, {args})
    End Sub

    ''' <summary>Draws the document's pages at a quarter of their size, page after page, as a preview does.</summary>
    Private Shared Function Paginas(documento As PrintDocument) As List(Of Bitmap)
        Dim lista As New List(Of Bitmap)
        For i = 1 To 10
            Dim folha As New Bitmap(213, 275)
            Dim e As PrintPageEventArgs
            Using g = Graphics.FromImage(folha)
                g.Clear(Color.White)
                g.ScaleTransform(0.25F, 0.25F)
                e = New PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
                Dispara(documento, "OnPrintPage", e)
            End Using
            lista.Add(folha)
            If Not e.HasMorePages Then Exit For
        Next
        Return lista
    End Function

    ''' <summary>Pixels of the image inside the rectangle that match the test.</summary>
    Private Shared Function Conta(imagem As Bitmap, area As Rectangle, teste As Func(Of Color, Boolean)) As Integer
        Dim n = 0
        For x = area.Left To Math.Min(area.Right, imagem.Width) - 1
            For y = area.Top To Math.Min(area.Bottom, imagem.Height) - 1
                If teste(imagem.GetPixel(x, y)) Then n += 1
            Next
        Next
        Return n
    End Function

    ' Checks "Janela Preview" with the pair calculated, and draws it at scale 1 with no offset.
    Private Shared Function Desenha_par() As Preview
        Calcula_par()
        Forms.Folha1.analisegeo.Checked = True
        Dim p = Forms.Preview
        p.escformc.Text = "1" : p.DXformc.Text = "0" : p.DYformc.Text = "0"
        p.Button3.PerformClick()
        Return p
    End Function

    ' Unchecks "Janela Preview", which hides Preview, and disposes the hidden window: a Preview left
    ' loaded cancels its own closing (Preview_FormClosing) when the test host shuts the program down
    ' at the end, and the host then hangs.
    Private Shared Sub Fecha_Preview()
        Forms.Folha1.analisegeo.Checked = False
        Forms.Preview.Dispose()
    End Sub

    Private Shared ReadOnly Escuro As Func(Of Color, Boolean) = Function(c) c.GetBrightness() < 0.9

    ' The rows of the gear drawn in a colour: its height in pixels.
    Private Shared Function Altura(imagem As Bitmap, cor As Color) As Integer
        Dim linhas = Enumerable.Range(0, imagem.Height).Where(
            Function(y) Enumerable.Range(0, imagem.Width).Any(Function(x) imagem.GetPixel(x, y).ToArgb() = cor.ToArgb())).ToList()
        Return If(linhas.Count = 0, 0, linhas.Last() - linhas.First() + 1)
    End Function

    ' The preview shows PrintDocument1 with its own Print button hidden, leaves the document's
    ' print controller as it was (Mono's preview swaps in its own, and a later Imprimir then printed
    ' nothing), and the pages hold the report: page 1 the pair, page 2 only its footer.
    <Fact>
    Public Sub Visualizar_Impressao_mostra_o_relatorio_em_duas_paginas()
        Na_janela(Sub()
                      Calcula_par()
                      Dim f = Forms.Folha1
                      Forms.Preferencias.CheckBox2.Checked = False
                      Dim controlador = f.PrintDocument1.PrintController
                      Dim visto As PrintPreviewDialog = Nothing, vezes = 0
                      Outro_dialogo = Sub(d)
                                          visto = TryCast(d, PrintPreviewDialog)
                                          vezes += 1
                                          ' Closed after half a second, once the preview has drawn its pages.
                                          If vezes > 10 Then d.DialogResult = DialogResult.Cancel
                                      End Sub
                      f.ImprimirToolStripMenuItem.PerformClick()

                      Assert.Same(f.PrintDocument1, visto.Document)
                      Assert.False(visto.Controls.OfType(Of ToolBar)().Single().Buttons(0).Visible)
                      Assert.Same(controlador, f.PrintDocument1.PrintController)
                      Assert.Contains("Diâmetro externo               : 64,000", printdoc)
                      Assert.Contains("Diâmetro interno               : 55,332", printdoc)
                      Assert.Contains("Altura do dente                : 4,334", printdoc)
                      Assert.Contains("Número de dentes               : 20,000", printdoc)

                      Prepara_impressão_1() ' as Imprimir does before printing
                      Dim folhas = Paginas(f.PrintDocument1)
                      Dim corpo As New Rectangle(0, 0, 213, 235), rodape As New Rectangle(160, 240, 53, 10)
                      Assert.Equal(2, folhas.Count)
                      Assert.True(Conta(folhas(0), corpo, Escuro) > 500)
                      Assert.Equal(0, Conta(folhas(1), corpo, Escuro))
                      Assert.True(Conta(folhas(1), rodape, Escuro) > 0)
                      Assert.Equal(1, pageNum) ' counters ready for the next print
                  End Sub)
    End Sub

    ' Preferência "Imprimir relatório completo": page 2 carries the detailed factors.
    <Fact>
    Public Sub Relatorio_completo_poe_os_detalhes_na_segunda_pagina()
        Na_janela(Sub()
                      Calcula_par()
                      Try
                          Forms.Preferencias.CheckBox2.Checked = True
                          Prepara_impressão_1()
                          Assert.Contains("Informações detalhadas", printdoc2)
                          Assert.Contains("Fator Dedendum roda1    : 1,167", printdoc2)
                          Assert.Contains("Passo circular              : 6,283", printdoc2) ' pi x 2
                          Dim folhas = Paginas(Forms.Folha1.PrintDocument1)
                          Assert.True(Conta(folhas(1), New Rectangle(0, 0, 213, 235), Escuro) > 200)
                      Finally
                          Forms.Preferencias.CheckBox2.Checked = False
                      End Try
                  End Sub)
    End Sub

    ' "Janela Preview" opens Preview; Desenhar draws gear 1 green and gear 2 blue. Gear 2's tip
    ' circle, 44 mm at scale 1 and 3,837 px/mm, is 44 x 3,837 = 169 px high. Salvar Imagem writes it.
    <Fact>
    Public Sub Janela_Preview_desenha_as_duas_rodas_e_salva_a_imagem()
        Na_janela(Sub()
                      Try
                          Dim p = Desenha_par()
                          Assert.True(p.Visible)
                          Assert.InRange(Altura(PrintImagem, Color.Blue), 166, 172)
                          Assert.True(Altura(PrintImagem, Color.Green) > 0)

                          p.PrintIMG.PerformClick()
                          Using salva = Image.FromFile(caminho & nomeimage)
                              Assert.Equal(PrintImagem.Size, salva.Size)
                          End Using
                          Assert.Empty(Mensagens)
                          Forms.Folha1.analisegeo.Checked = False
                          Assert.False(p.Visible)
                      Finally
                          Fecha_Preview()
                      End Try
                  End Sub)
    End Sub

    ' Zoom, pan and centre. Under Mono the wheel goes to the focused control only: the drawing takes
    ' the focus when the mouse enters it. A wheel step back from scale 1 gives 1,5 (169 x 1,5 = 253 px);
    ' a drag of (+50, +30) moves the offsets by as much; Centralizar sets DX = -(60 - 40) / 4 x 3,837
    ' x 1,5 = -28,78.
    <Fact>
    Public Sub Roda_do_mouse_amplia_arrasto_desloca_e_Centralizar_centra()
        Na_janela(Sub()
                      Try
                          Dim p = Desenha_par()
                          Dispara(p.PictureBox2, "OnMouseEnter", EventArgs.Empty)
                          Assert.True(p.PictureBox2.Focused)
                          Dispara(p.PictureBox2, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 300, 200, -120))
                          Assert.Equal("1,5", p.escformc.Text)
                          Assert.InRange(Altura(PrintImagem, Color.Blue), 250, 257)

                          Dispara(p.PictureBox2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                          Dispara(p.PictureBox2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 150, 130, 0))
                          Assert.Equal(50.0, CDbl(p.DXformc.Text))
                          Assert.Equal(30.0, CDbl(p.DYformc.Text))

                          p.Button1.PerformClick()
                          Assert.Equal(-28.78, CDbl(p.DXformc.Text), 2)
                          Assert.Equal(0.0, CDbl(p.DYformc.Text))
                      Finally
                          Fecha_Preview()
                      End Try
                  End Sub)
    End Sub

    ' "Notas do cálculo" shows the log; double-clicking a field appends its value; Copiar puts
    ' the selection on the clipboard; the log prints on one page. Off, nothing is appended.
    <Fact>
    Public Sub Notas_do_calculo_registram_os_campos_clicados()
        Na_janela(Sub()
                      Calcula_par()
                      Dim f = Forms.Folha1, registro = Forms.LOGONOFFFORM
                      Try
                          f.LOGinicio.Checked = True
                          Assert.True(registro.Visible)
                          logrd = ""
                          registro.LOGRDC.Text = ""
                          Dispara(f.MNc, "OnDoubleClick", EventArgs.Empty)
                          Dispara(f.DE1c, "OnDoubleClick", EventArgs.Empty)
                          Dim esperado = "Módulo = 2,000" & Environment.NewLine & "Diâmetro externo 1 = 64,000" & Environment.NewLine
                          Assert.Equal(esperado, logrd)
                          Assert.Equal(esperado, registro.LOGRDC.Text)

                          registro.LOGRDC.Select(0, registro.LOGRDC.TextLength)
                          registro.CopiarToolStripMenuItem.PerformClick()
                          Assert.Equal(esperado, Clipboard.GetText())

                          Dim visto As PrintPreviewDialog = Nothing
                          Outro_dialogo = Sub(d)
                                              visto = TryCast(d, PrintPreviewDialog)
                                              d.DialogResult = DialogResult.Cancel
                                          End Sub
                          registro.ImprimirToolStripMenuItem.PerformClick()
                          Assert.Same(registro.PrintDocument2, visto.Document)
                          Dim folhas = Paginas(registro.PrintDocument2)
                          Assert.Single(folhas)
                          Assert.True(Conta(folhas(0), New Rectangle(0, 0, 213, 60), Escuro) > 100)

                          f.LOGinicio.Checked = False
                          Assert.False(registro.Visible)
                          Dispara(f.MNc, "OnDoubleClick", EventArgs.Empty)
                          Assert.Equal(esperado, logrd)
                      Finally
                          f.LOGinicio.Checked = False
                      End Try
                  End Sub)
    End Sub

    ' Sair e Salvar writes rodav2.ini into the help folder caminhoajuda; Le_preferencia_1, as
    ' Folha1_Load calls it at the next start, reads the colours and options back over whatever was
    ' set since.
    <Fact>
    Public Sub Preferencias_salvas_sao_lidas_de_volta()
        Na_janela(Sub()
                      Dim pr = Forms.Preferencias, arquivo = caminhoajuda & "rodav2.ini"
                      Dim fundo = fundocolor, texto = Textocolor
                      Dim p2 = Preferencia2, p3 = Preferencia3, p8 = Preferencia8, p11 = Preferencia11
                      Try
                          Forms.Folha1.PreferênciasToolStripMenuItem.PerformClick()
                          Assert.True(pr.Visible)
                          pr.RadioButton5.Checked = True  ' Verde
                          pr.RadioButton10.Checked = True ' Turquesa Médio
                          pr.CheckBox2.Checked = True     ' relatório completo
                          pr.TextBox9.Text = "24"         ' constante da divisão
                          pr.Button2.PerformClick()
                          Assert.False(pr.Visible)
                          Dim linhas = File.ReadAllLines(arquivo)
                          Assert.Equal(30, linhas.Length)
                          Assert.Equal({"1", "5"}, linhas.Skip(1).Take(2))
                          Assert.Equal("1", linhas(7))
                          Assert.Equal("24", linhas(10))

                          pr.RadioButton1.Checked = True : pr.RadioButton9.Checked = True
                          pr.CheckBox2.Checked = False : pr.TextBox9.Text = "12"
                          Le_preferencia_1()
                          Assert.True(pr.RadioButton5.Checked)
                          Assert.Equal(Color.DarkGreen, fundocolor)
                          Assert.Equal(Color.MediumTurquoise, Textocolor)
                          Assert.True(pr.CheckBox2.Checked)
                          Assert.Equal("24", pr.TextBox9.Text)
                      Finally
                          File.Delete(arquivo)
                          Preferencia2 = p2 : Preferencia3 = p3 : Preferencia8 = p8 : Preferencia11 = p11
                          pr.RadioButton5.Checked = False : pr.RadioButton9.Checked = True
                          Le_preferencia_1() ' the earlier values back on the window
                          fundocolor = fundo : Textocolor = texto
                          Forms.Folha1.BackColor = fundo
                          pr.Visible = False
                      End Try
                  End Sub)
    End Sub

    ' Ajuda > Licenças shows the licence file's DEMO serial; "Cadastrar nova Licença" with
    ' DEMO rewrites rdsys.dll (serial, licence, client) and stays in demonstration mode. Ajuda >
    ' Legenda de cores shows the colour key.
    <Fact>
    Public Sub Licencas_mostra_e_regrava_o_arquivo_DEMO()
        Na_janela(Sub()
                      Dim arquivo = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Roda\rdsys.dll"
                      Dim janela = Forms.Cadastrar_licença
                      Try
                          Forms.Folha1.ToolStripMenuItem4.PerformClick()
                          Assert.True(janela.Visible)
                          Assert.Equal("DEMO", janela.TextBox1.Text)
                          janela.Button1.PerformClick()
                          Assert.Equal({"Software rodando em versão demo.", "O software irá iniciar usando o modo de demonstração."}, Mensagens)
                          Assert.Equal({"DEMO", "", ""}, File.ReadAllLines(arquivo))
                          Assert.Equal("DEMO", serial)
                          Assert.True(Forms.Folha1.demotxt.Visible)
                          Assert.False(janela.Visible)

                          Forms.Folha1.ToolStripMenuItem3.PerformClick()
                          Assert.True(Forms.legenda.Visible)
                      Finally
                          File.Copy(Licenca_DEMO, arquivo, True)
                          Forms.legenda.Visible = False
                      End Try
                  End Sub)
    End Sub

    ' A licence that does not match its serial is refused and not written (its expiry fields,
    ' day 200 - 185 = 15, year (4047 + 13) / 2 = 2030, month 300 - 293 = 7, are read first).
    <Fact>
    Public Sub Licenca_errada_e_recusada_e_nao_gravada()
        Na_janela(Sub()
                      Dim arquivo = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Roda\rdsys.dll"
                      Dim antes = File.ReadAllLines(arquivo)
                      Dim janela = Forms.Cadastrar_licença
                      Try
                          Forms.Folha1.ToolStripMenuItem4.PerformClick()
                          janela.TextBox1.Text = "ABC"
                          janela.TextBox2.Text = "WRONGWRONGWR0121854047293"
                          janela.Button1.PerformClick()
                          Assert.Equal("15/7/2030", janela.Datalimitec.Text)
                          Assert.StartsWith("Dias restantes da Licença = ", Mensagens(0))
                          Assert.StartsWith("A licença digitada não é válida", Mensagens(1))
                          Assert.Equal(antes, File.ReadAllLines(arquivo))
                      Finally
                          ' What a DEMO start leaves, so that no later Calcular ends the program.
                          serial = "DEMO" : licençadigitada = ""
                          janela.TextBox1.Text = "DEMO" : janela.TextBox2.Text = ""
                          janela.Visible = False
                          File.Copy(Licenca_DEMO, arquivo, True)
                      End Try
                  End Sub)
    End Sub
End Class
