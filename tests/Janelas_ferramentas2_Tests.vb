''' <summary>
''' The windows Folga_Engrenamento_v1, Diametro_do_pino, Epicicloidal, Sobre_o_Roda_Dentada and
''' Contrato_de_uso, each opened from its Folha1 menu item, with figures worked out by hand.
''' Each test closes the windows it opened, so the next one loads them anew.
''' </summary>
Public Class Janelas_ferramentas2_Tests

    <Fact>
    Public Sub Folga_de_engrenamento_pelas_folgas_no_dente()
        Na_janela(Sub()
                      ' Forms.<name> yields the default instance on the UI thread. After Close
                      ' disposes it, the next access builds a new one.
                      Forms.Folha1.FolgaDeEngrenamentoToolStripMenuItem.PerformClick()
                      Dim j = Forms.Folga_Engrenamento_v1
                      ' FE1loc is seeded from the program's global FE1 when the window loads. CStr
                      ' gives the same text that conversion would produce.
                      Assert.Equal(CStr(FE1), j.FE1loc.Text)
                      ' Sum 0.3: transverse 0.3 / cos 15° = 0.3 / 0.965926 = 0.3106; normal
                      ' 0.3 * cos 20° = 0.3 * 0.939693 = 0.2819.
                      j.FE1loc.Text = "0,2" : j.FE2loc.Text = "0,1" : j.alfaloc.Text = "20" : j.betaloc.Text = "15"
                      ' Results are shown to three places: 0.3106 becomes "0,311" and 0.2819
                      ' becomes "0,282".
                      j.Button1.PerformClick()
                      Assert.Equal("0,311", j.jtloc.Text)
                      Assert.Equal("0,282", j.jnloc.Text)
                      Assert.Equal(Color.Blue, j.jnloc.ForeColor)
                      ' Editing betaloc alone, without Atualizar, turns jtloc red: a shown result
                      ' is marked stale as soon as an input it depends on changes.
                      j.betaloc.Text = "0"
                      Assert.Equal(Color.Red, j.jtloc.ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Diametro_do_pino_pela_regra_do_programa()
        Na_janela(Sub()
                      Forms.Folha1.DiâmetroDoPinoToolStripMenuItem.PerformClick()
                      Dim j = Forms.Diametro_do_pino
                      ' When opened from Folha1's menu, zloc starts from the global Z1 and Button2
                      ' stays hidden. The next test shows Button2 appearing when the window is
                      ' reached from Medida_sobre_pinos.
                      Assert.Equal(CStr(Z1), j.zloc.Text)
                      Assert.False(j.Button2.Visible)
                      ' External, X 0: z m cos α (tan(α + 90°/z) - tan α) = 56.3816 * (tan 23° - tan 20°)
                      ' = 56.3816 * 0.060505 = 3.4113 (Folha1 shows the same Dpino1c for this gear).
                      j.RadioButton1.Checked = True
                      j.Mloc.Text = "2" : j.zloc.Text = "30" : j.alfaloc.Text = "20" : j.betaloc.Text = "0" : j.xloc.Text = "0"
                      j.Button1.PerformClick()
                      Assert.Equal("3,411", j.dpinoloc.Text)
                      Assert.Equal(Color.Blue, j.dpinoloc.ForeColor)
                      ' Internal, z 60: z m cos α (inv(α + 90°/z) + 90°/z - inv α)
                      ' = 112.763 * (0.018664 + 0.026180 - 0.014904) = 3.3762.
                      j.RadioButton2.Checked = True
                      j.zloc.Text = "60"
                      ' Changing zloc after a result turns dpinoloc red before anything is
                      ' recomputed.
                      Assert.Equal(Color.Red, j.dpinoloc.ForeColor)
                      j.Button1.PerformClick()
                      Assert.Equal("3,376", j.dpinoloc.Text)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Diametro_do_pino_volta_para_medida_sobre_pinos()
        Na_janela(Sub()
                      Forms.Folha1.MedidaSobrePinosToolStripMenuItem.PerformClick()
                      Dim m = Forms.Medida_sobre_pinos
                      m.Mlocalc.Text = "3" : m.zlocalc.Text = "25" : m.alfalocalc.Text = "20" : m.betalocalc.Text = "0" : m.xlocalc.Text = "0"
                      ' dpinolocalc is blanked first, so the later "5,139" can only have arrived
                      ' through Diametro_do_pino's Button2.
                      m.dpinolocalc.Text = ""
                      m.Button2.PerformClick()
                      Dim j = Forms.Diametro_do_pino
                      Assert.True(j.Button2.Visible)
                      ' Medida_sobre_pinos' gear: 25 * 3 * cos 20° * (tan 23.6° - tan 20°)
                      ' = 70.4769 * 0.072919 = 5.1391.
                      j.Button1.PerformClick()
                      ' Button2 copies the diameter just computed back into Medida_sobre_pinos,
                      ' rounded from 5.1391 to "5,139".
                      j.Button2.PerformClick()
                      Assert.Equal("5,139", m.dpinolocalc.Text)
                      j.Close()
                      ' Closing the window is expected to reset the global ligatransf to 0.
                      Assert.Equal(0, ligatransf)
                      m.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Epicicloidal_planetas_relacao_e_montagem()
        Na_janela(Sub()
                      Forms.Folha1.RedutorEpicicloidalTEPSimplesToolStripMenuItem.PerformClick()
                      Dim j = Forms.Epicicloidal
                      ' Zp = (70 - 20) / 2 = 25; i = 1 + 70 / 20 = 4.5; 90 / 3 = 30 whole. Of the
                      ' divisors of 90, tips clear ((20 + 25) sin(180°/N) > 25 + 2) for N 2 and 3 only.
                      j.zsloc.Text = "20" : j.zrloc.Text = "70" : j.nploc.Text = "3"
                      j.Button1.PerformClick()
                      Assert.Equal("25", j.zploc.Text)
                      Assert.Equal("4,500", j.iloc.Text)
                      ' 90 / 3 = 30 is whole, giving "Sim (30)". With 4 planets, 90 / 4 = 22,5,
                      ' which the window shows as "Não (22,500)".
                      Assert.Equal("Sim (30)", j.montloc.Text)
                      ' N = 5 divides 90 but fails the tip check, because 45 × sin 36° = 26,45 is
                      ' below 27, so it is left out of the list.
                      Assert.Equal("2, 3", j.listaloc.Text)
                      Assert.Equal(Color.Blue, j.montloc.ForeColor)
                      j.nploc.Text = "4"
                      Assert.Equal(Color.Red, j.montloc.ForeColor)
                      j.Button1.PerformClick()
                      Assert.Equal("Não (22,500)", j.montloc.Text)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Sobre_mostra_nome_versao_e_licenciado()
        Na_janela(Sub()
                      ' cliente is program-wide, so Finally puts it back; otherwise the licensee
                      ' name would carry into later tests.
                      Dim antes = cliente
                      Try
                          cliente = "Oficina Exemplo"
                          Forms.Folha1.SobreORodaDentadaToolStripMenuItem.PerformClick()
                          Dim j = Forms.Sobre_o_Roda_Dentada
                          Dim info = Roda_Dentada.My.MyProject.Application.Info
                          Assert.Equal(info.Title, j.Label1.Text)
                          Assert.Equal("Versão " & info.Version.ToString, j.Label2.Text)
                          Assert.Equal("Licenciado para : Oficina Exemplo", j.Label3.Text)
                          j.Button1.PerformClick()
                          ' IsDisposed shows Button1 closed the About window rather than only
                          ' hiding it.
                          Assert.True(j.IsDisposed)
                      Finally
                          cliente = antes
                      End Try
                  End Sub)
    End Sub

    <Fact>
    Public Sub Contrato_de_uso_mostra_o_arquivo_da_ajuda_ou_avisa()
        Na_janela(Sub()
                      ' caminho is saved so Finally can restore it after the step below moves it
                      ' to another folder.
                      Dim arquivo = caminhoajuda & "Contrato_de_uso.txt", antes = caminho
                      Try
                          File.WriteAllText(arquivo, "Cláusula 1: texto de teste." & vbCrLf)
                          ' The help folder stays where it was at the start after a file of another
                          ' folder is opened, which moves caminho.
                          caminho = antes & "outra\"
                          Forms.Folha1.ToolStripMenuItem2.PerformClick()
                          Assert.Equal("Cláusula 1: texto de teste." & vbCrLf, Forms.Contrato_de_uso.contratoloc.Text)
                          Assert.True(Forms.Contrato_de_uso.contratoloc.ReadOnly)
                          Forms.Contrato_de_uso.Close()
                          ' With the file gone, reopening must raise one message naming the full
                          ' path and show an empty box, not fail.
                          File.Delete(arquivo)
                          Forms.Folha1.ToolStripMenuItem2.PerformClick()
                          Assert.Equal({"Arquivo do contrato de uso não encontrado: " & arquivo}, Mensagens)
                          Assert.Equal("", Forms.Contrato_de_uso.contratoloc.Text)
                          Forms.Contrato_de_uso.Close()
                      Finally
                          caminho = antes
                          ' This second delete covers an assertion failing before the first one.
                          ' File.Delete does nothing when the file no longer exists.
                          File.Delete(arquivo)
                      End Try
                  End Sub)
    End Sub

    ''' <summary>Fields "name=value;..." typed into the window before Atualizar; the message expected.</summary>
    <Theory>
    <InlineData("Folga_Engrenamento_v1", "FE1loc=", "Folga no dente da roda 1 está faltando.")>
    <InlineData("Folga_Engrenamento_v1", "FE1loc=0,1;FE2loc=-0,2;alfaloc=20;betaloc=0", "A soma das folgas no dente não pode ser negativa.")>
    <InlineData("Diametro_do_pino", "xloc=", "Fator de correção X está faltando.")>
    <InlineData("Diametro_do_pino", "zloc=2", "Número de dentes da engrenagem não pode ser menor que 3.")>
    <InlineData("Diametro_do_pino", "Mloc=2;zloc=12;alfaloc=20;betaloc=0;xloc=-3", "Fator de correção X fora da faixa para este número de dentes.")>
    <InlineData("Epicicloidal", "zsloc=", "Número de dentes do sol está faltando.")>
    <InlineData("Epicicloidal", "zsloc=30;zrloc=20", "O número de dentes da coroa interna deve ser maior que o número de dentes do sol.")>
    <InlineData("Epicicloidal", "zsloc=20;zrloc=71", "A diferença entre os dentes da coroa interna e do sol deve ser par.")>
    Public Sub Campo_vazio_ou_fora_da_faixa_da_mensagem(janela As String, campos As String, mensagem As String)
        Na_janela(Sub()
                      ' The window is fetched by reflection as the My.Forms property named janela,
                      ' which returns its default instance. Setting Visible shows it and raises
                      ' Load without going through a menu.
                      Dim j = CType(Forms.GetType().GetProperty(janela).GetValue(Forms), Form)
                      j.Visible = True
                      For Each campo In campos.Split(";"c)
                          ' Only boxes placed directly on the form are found by name. Cases
                          ' include the sum 0,1 + (−0,2) = −0,1, the odd difference 71 − 20 = 51,
                          ' and 2 teeth, which is under 3.
                          j.Controls(campo.Split("="c)(0)).Text = campo.Split("="c)(1)
                      Next
                      CType(j.Controls("Button1"), Button).PerformClick()
                      Assert.Equal({mensagem}, Mensagens)
                      j.Close()
                  End Sub)
    End Sub
End Class
