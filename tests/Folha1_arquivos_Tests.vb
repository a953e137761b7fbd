''' <summary>
''' The main window Folha1: involute points and the DXF drawing, the .rdt files
''' (Novo, Salvar, Salvar como, Abrir, Abrir Modelo) and the results report (.txt). The program's
''' folder caminho is Documents\roda\, under Mono a part of the file names beside $HOME.
''' </summary>
Public Class Folha1_arquivos_Tests

    ''' <summary>
    ''' Answers the next file dialog as a user would: types the full name into its file name box
    ''' and presses its Open/Save button (the fields of Mono's FileDialog).
    ''' </summary>
    Private Shared Sub Escolhe_arquivo(dialogo As FileDialog, nome As String)
        Outro_dialogo = Sub(janela As Form)
                            Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(dialogo)
                            CType(campo("fileNameComboBox"), ComboBox).Text = nome
                            CType(campo("openSaveButton"), Button).PerformClick()
                        End Sub
    End Sub

    ' The flank of gear 1 (m = 2, z = 30, tip 64, base 56,382) starts at its tip, r = 32:
    ' αr = acos(28,19078/32), ψ = π/(2·z) + inv α - inv αr = 0,023045, point (r·sin ψ, r·cos ψ) = (0,73733; 31,99150).
    <Fact>
    Public Sub Criar_pontos_grava_o_DXF_e_mostra_os_pontos()
        Na_janela(Sub()
                      Folha1_calculo_Tests.Calcula_par("30", "20")
                      With Forms.Folha1
                          Dim dxf = caminho & nomearq & ".DXF"
                          File.Delete(dxf)
                          Folha1_calculo_Tests.Digita(.DivFc, "10")
                          .Button5.PerformClick()
                          Dim linhas = File.ReadAllLines(dxf)
                          Assert.Equal(0, linhas.Length Mod 2)
                          ' Group code and value pairs: one ENTITIES section, closed, then EOF.
                          Dim pares = Enumerable.Range(0, linhas.Length \ 2).Select(Function(i) (Integer.Parse(linhas(2 * i).Trim()), linhas(2 * i + 1).Trim())).ToList()
                          Assert.Equal({(0, "SECTION"), (2, "ENTITIES")}, pares.Take(2))
                          Assert.Equal((0, "EOF"), pares.Last())
                          Dim marcas = {"SECTION", "ENDSEC", "EOF"}
                          Assert.Equal(marcas, pares.Where(Function(p) p.Item1 = 0 AndAlso marcas.Contains(p.Item2)).Select(Function(p) p.Item2))
                          ' The flanks are polylines of LINE segments, the first from the tip of gear 1.
                          Assert.True(pares.Where(Function(p) p.Equals((0, "LINE"))).Count() >= 4 * 10)
                          Dim primeira = pares.IndexOf((0, "LINE"))
                          Dim valor = Function(codigo As Integer) Double.Parse(pares.Skip(primeira).First(Function(p) p.Item1 = codigo).Item2, Globalization.CultureInfo.InvariantCulture)
                          Assert.Equal(0.73733, valor(10), 5)
                          Assert.Equal(31.9915, valor(20), 4)

                          .ptos_evo_CkBox1.Checked = True
                          Try
                              Assert.True(Forms.LOGform.Visible)
                              Dim pontos = Forms.LOGform.Lista_de_pontos.Lines
                              Assert.Equal(" Dados da roda 1 ", pontos(0))
                              Dim xy = pontos(1).Split(","c).Select(Function(t) Double.Parse(t, Globalization.CultureInfo.InvariantCulture)).ToArray()
                              Assert.Equal(2, xy.Length)
                              Assert.Equal(0.73733, xy(0), 5)
                              Assert.Equal(31.9915, xy(1), 4)
                              Assert.Contains(" Dados da roda 2 ", pontos)
                          Finally
                              .ptos_evo_CkBox1.Checked = False
                          End Try
                          Assert.False(Forms.LOGform.Visible)

                          ' Without the generated profile, DivF 8 steps gear 1 down by 1,0835 from its tip 64:
                          ' the seventh point, 56,415, is still above the base circle 56,382, so the root
                          ' point is the eighth, the last.
                          ' A line still joins that last flank point, on the base circle (r 28,191), to the
                          ' root circle (r 27,666), and every x,y pair of the list (gear 2's root point too)
                          ' keeps its point decimal.
                          Folha1_calculo_Tests.Digita(.DivFc, "8")
                          .PerfGer.Checked = False : .PerfGer2.Checked = False
                          Try
                              .Button5.PerformClick()
                          Finally
                              .PerfGer.Checked = True : .PerfGer2.Checked = True
                          End Try
                          linhas = File.ReadAllLines(dxf)
                          pares = Enumerable.Range(0, linhas.Length \ 2).Select(Function(i) (Integer.Parse(linhas(2 * i).Trim()), linhas(2 * i + 1).Trim())).ToList()
                          Dim raios As New List(Of (Double, Double))
                          For k = 0 To pares.Count - 1
                              If pares(k).Equals((0, "LINE")) Then
                                  Dim c = pares.Skip(k + 1).TakeWhile(Function(p) p.Item1 <> 0).Where(Function(p) {10, 20, 11, 21}.Contains(p.Item1)).ToDictionary(Function(p) p.Item1, Function(p) Double.Parse(p.Item2, Globalization.CultureInfo.InvariantCulture))
                                  raios.Add((Math.Sqrt(c(10) ^ 2 + c(20) ^ 2), Math.Sqrt(c(11) ^ 2 + c(21) ^ 2)))
                              End If
                          Next
                          Assert.Contains(raios, Function(r) Math.Abs(r.Item1 - 28.191) < 0.001 AndAlso Math.Abs(r.Item2 - 27.666) < 0.001)
                          For Each ponto In Forms.LOGform.Lista_de_pontos.Lines.Where(Function(l) l.Contains(","))
                              Assert.Equal(2, ponto.Split(","c).Length)
                          Next

                          ' X1 0,3 takes the centre distance, gear 2's centre in the drawing, off a whole
                          ' number; it keeps its point decimal too.
                          Try
                              Folha1_calculo_Tests.Calcula_par("30", "20", x1:="0,3")
                              File.Delete(dxf)
                              .Button5.PerformClick()
                              linhas = File.ReadAllLines(dxf)
                              Assert.Contains(CStr(ECReal).Replace(",", "."), linhas)
                              Assert.DoesNotContain(linhas, Function(l) l.Contains(","))
                          Finally
                              Folha1_calculo_Tests.Calcula_par("30", "20")
                          End Try
                      End With
                  End Sub)
    End Sub

    <Fact>
    Public Sub Novo_Salvar_e_Abrir_devolvem_entradas_e_resultados()
        Na_janela(Sub()
                      With Forms.Folha1
                          Dim nome = caminho & "teste_par.rdt"
                          File.Delete(nome)
                          Folha1_calculo_Tests.Calcula_par("30", "20")
                          .Ajustar.PerformClick()
                          .DE1c.Text = "64,5"
                          .Calcular.PerformClick()
                          Dim caixas = { .MNc, .Z1c, .Z2c, .Alfac, .AD1c, .FPDc, .DE1c, .DI1c, .Dpino1c, .MM1c, .NZ1c, .W1c, .DE2c, .MM2c, .W2c, .Grecobrc}
                          Dim salvos = caixas.Select(Function(c) CDbl(c.Text)).ToArray()

                          Escolhe_arquivo(.SaveFileDialog1, nome)
                          .NovoToolStripMenuItem.PerformClick()
                          Assert.Equal("teste_par.rdt", nomearq)
                          Assert.False(File.Exists(nome))
                          .SalvarToolStripMenuItem.PerformClick() ' named now: saved without asking
                          Assert.Equal(1, salvofinal)
                          Assert.Equal(74, File.ReadAllLines(nome).Length)

                          Folha1_calculo_Tests.Calcula_par("25", "18")
                          Escolhe_arquivo(.OpenFileDialog1, nome)
                          .AbrirToolStripMenuItem.PerformClick()
                          Assert.Empty(Mensagens)
                          Assert.Equal(salvos, caixas.Select(Function(c) CDbl(c.Text)).ToArray())
                          Assert.Equal(Color.Blue, .MM1c.ForeColor)
                      End With
                  End Sub)
    End Sub

    <Fact>
    Public Sub Abrir_Modelo_recalcula_e_desenha_o_DXF()
        Na_janela(Sub()
                      With Forms.Folha1
                          Dim nome = caminho & "modelo_teste.rdt"
                          Dim modelo = caminhomodelo & "modelo_teste.rdt"
                          For Each arquivo In {nome, modelo, nome & ".DXF"}
                              File.Delete(arquivo)
                          Next
                          Folha1_calculo_Tests.Calcula_par("60", "20", interna:=True)
                          Escolhe_arquivo(.SaveFileDialog1, nome)
                          .ToolStripMenuItem1.PerformClick() ' Salvar como
                          File.Copy(nome, modelo) ' laid in roda\Modelos as a model

                          Folha1_calculo_Tests.Calcula_par("30", "20")
                          Folha1_calculo_Tests.Digita(.CompEngc, "30")
                          Escolhe_arquivo(.OpenFileDialog1, modelo)
                          .AbrirModeloToolStripMenuItem.PerformClick()
                          Assert.Equal("Interna", .ButtonR1EI.Text)
                          Assert.Equal("20", .CompEngc.Text) ' the model's face width
                          Assert.Equal({124.668, 120, 116, 115.33, 44}, { .DE1c, .DP1c, .DI1c, .MM1c, .DE2c}.Select(Function(c) CDbl(c.Text)))
                          Assert.True(File.Exists(nome & ".DXF"))
                      End With
                  End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_Resultados_grava_o_relatorio()
        Na_janela(Sub()
                      With Forms.Folha1
                          Folha1_calculo_Tests.Calcula_par("30", "20")
                          Dim relatorio = caminho & nomearqtxt
                          File.Delete(relatorio)
                          .SalvarResultadosToolStripMenuItem.PerformClick()
                          Assert.Equal({"Arquivo texto de resultados criado com sucesso."}, Mensagens)
                          Dim texto = File.ReadAllLines(relatorio)
                          Assert.Contains("Diâmetro externo               : 64,000", texto)
                          Assert.Contains("Altura do dente                : 4,334", texto)
                          Assert.Contains("Medida sobre pinos             : 64,662", texto)
                          Assert.Contains("Engrenagem                     : Roda2", texto)
                          Assert.Contains("Medida sobre dentes            : 15,321", texto)

                          Dim outro = caminho & "relatorio_teste.txt"
                          File.Delete(outro)
                          Escolhe_arquivo(.SaveFileDialog2, outro)
                          .SalvarResultadosComoToolStripMenuItem.PerformClick()
                          Assert.Equal("relatorio_teste.txt", nomearqtxt)
                          Assert.Contains("Diâmetro de base               : 37,588", File.ReadAllLines(outro))
                      End With
                  End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Salvar_Resultados_recusa_resultados_desatualizados(como As Boolean)
        Na_janela(Sub()
                      With Forms.Folha1
                          Folha1_calculo_Tests.Calcula_par("30", "20")
                          Folha1_calculo_Tests.Digita(.Z1c, "31")
                          Dim relatorio = caminho & nomearqtxt
                          File.Delete(relatorio)
                          If como Then .SalvarResultadosComoToolStripMenuItem.PerformClick() Else .SalvarResultadosToolStripMenuItem.PerformClick()
                          Assert.Equal({"Dados desatualizados. Atualize os valores do cálculo antes de salvar"}, Mensagens)
                          Assert.False(File.Exists(relatorio))
                      End With
                  End Sub)
    End Sub
End Class
