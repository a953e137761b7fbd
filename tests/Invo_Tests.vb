''' <summary>
''' The CNC machining module (Invo). Its licence check, verifica_invo, shows Invo only with a valid
''' machining licence; the DEMO licence has none, so every job is tested from just behind the
''' check: a gear calculated in Folha1, then Invo.Visible = True as verifica_invo does on success.
''' Worked gears (transverse plane, radius r, base radius rb, tool radius R):
''' A: m 2, z 30/20, 20°, spur. DB1 = 60·cos 20° = 56.382, DE1 = 64, DI1 = 60 - 4·1.167 = 55.332.
'''    At the tip r = 32: roll Z = √(32² - 28.191²) = 15.142, C = α - (π/60 + inv 20° - inv α)
'''    with α = acos(28.191/32) = 28.24°: C = 26.921°. 30th of 60 steps, d = 64 - 30·8.668/60 =
'''    59.666: Z = 9.762, C = 15.986. The flank face stays at Y = -(rb + R) = -(28.191 + 33).
'''    Tool 162 (90, corner 0.8) at the tip: Y = -(28.191 + 0.8·sin 26.921° - 0.8 + 45) = -72.753,
'''    Z = 15.142 + 0.8·cos 26.921° - 0.8 = 15.055.
''' B: m 3, z 25/40, 15° helix. DP1 = 75/cos 15° = 77.646, lead = π·77.646/tan 15° = 910.35, so a
'''    9 mm pass turns C by 360·9/910.35 = 3.559°; the helix at DB1 = 72.659 is atan(72.659·π/
'''    910.35) = 14.076°, so B tilts to 104.076.
''' </summary>
Public Class Invo_Tests

    Private Shared Sub Engrenagem(mn As String, z1 As String, z2 As String, beta As String)
        With Forms.Folha1
            If Internayes = 2 Then .ButtonR1EI.PerformClick()
            .MNc.Text = mn : .Z1c.Text = z1 : .Z2c.Text = z2 : .Betac.Text = beta
            .Alfac.Text = "20" : .ECc.Text = "0" : .AD1c.Text = "1" : .FPDc.Text = "1,167" : .FRPc.Text = "0,2"
            .Calcular.PerformClick()
        End With
    End Sub

    ''' <summary>Gear in Folha1, then a fresh Invo shown as verifica_invo shows it.</summary>
    Private Shared Sub Atras_da_licenca(mn As String, z1 As String, z2 As String, beta As String)
        Engrenagem(mn, z1, z2, beta)
        If System.Windows.Forms.Application.OpenForms.OfType(Of Invo)().Any() Then Forms.Invo.Close()
        ' Each load appends the gear file name to nomeinvo, so it starts again as in a new program.
        nomeinvo = "Fresamento"
        Forms.Invo.Visible = True
    End Sub

    Private Shared Sub Maquina(nome As String)
        With Forms.Invo
            Select Case nome
                Case "Variaxis" : .MazakVariaxisToolStripMenuItem.PerformClick()
                Case "i300" : .MazakIntegrexI300ToolStripMenuItem.PerformClick()
                Case Else
                    .OkumaMultusU300ToolStripMenuItem.PerformClick()
                    .OpçõesToolStripMenuItem.PerformClick()
                    Forms.Opções_invo.Longeprime.Checked = (nome = "Okuma longitudinal")
                    Forms.Opções_invo.Radialprime.Checked = (nome <> "Okuma longitudinal")
                    Forms.Opções_invo.Button1.PerformClick()
            End Select
        End With
    End Sub

    Private Shared Function Programa_CNC() As String
        Return Forms.LOGform.Lista_de_pontos.Text
    End Function

    ''' <summary>The DXF ends with EOF, and every coordinate, radius and angle is a dot-decimal number of drawing size.</summary>
    Private Shared Sub DXF_legivel(arquivo As String)
        Dim linhas = File.ReadAllLines(arquivo)
        Assert.Equal("EOF", linhas.Last())
        For i = 0 To linhas.Length - 2 Step 2
            Dim codigo = CInt(linhas(i)), valor As Double
            If codigo < 10 OrElse codigo > 59 Then Continue For
            Assert.True(Double.TryParse(linhas(i + 1), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, valor) AndAlso Math.Abs(valor) < 1000, linhas(i + 1))
        Next
    End Sub

    <Fact>
    Public Sub Sem_licenca_do_modulo_Invo_nao_abre()
        Na_janela(Sub()
                      If System.Windows.Forms.Application.OpenForms.OfType(Of Invo)().Any() Then Forms.Invo.Close()
                      Engrenagem("2", "30", "20", "0")
                      Mensagens.Clear()
                      Forms.Folha1.CriarProgramaCNCFresamentoPorInvoMillingToolStripMenuItem.PerformClick()
                      Assert.Equal({"Este aplicativo não faz parte do Roda Dentada V2. É um módulo vendido separadamente. Favor introduzir uma licença válida no menu Ajuda.",
                                    "O aplicativo Usinagem de engrenagens não está licenciado. Entre em contato com a TALNELOR para adquirir este recurso."}, Mensagens)
                      Assert.False(System.Windows.Forms.Application.OpenForms.OfType(Of Invo)().Any(Function(f) f.Visible))
                  End Sub)
    End Sub

    <Fact>
    Public Sub Botoes_CNC_desabilitados_ate_escolher_a_maquina()
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      With Forms.Invo
                          Assert.False(.Criar_CNC.Enabled)
                          Assert.False(.Button2.Enabled)
                          For Each item In { .GrobSiemens840DToolStripMenuItem, .MazakIntegrexToolStripMenuItem, .FresadoraCNCISOToolStripMenuItem, .CustomizadaToolStripMenuItem, .MazakVariaxisJ300ToolStripMenuItem}
                              Assert.False(item.Enabled, item.Text)
                          Next
                          .MazakVariaxisToolStripMenuItem.PerformClick()
                          Assert.True(.Criar_CNC.Enabled)
                          Assert.True(.Button2.Enabled)
                      End With
                  End Sub)
    End Sub

    <Theory>
    <InlineData("Variaxis", 5, "PlanoF5X", "PictureBox4")>
    <InlineData("i300", 7, "Planoxyz", "PictureBox1")>
    <InlineData("Okuma radial", 8, "Planoxyz", "PictureOKUMA13")>
    Public Sub Maquina_escolhida_define_eixos_plano_e_figura(nome As String, maqcom As Integer, plano As String, figura As String)
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina(nome)
                      With Forms.Invo
                          Assert.Equal(maqcom, MAQCOM)
                          Assert.True(.EixoC.Checked AndAlso .EixoC.Visible)
                          Assert.False(.EixoA.Visible Or .EixoB.Visible)
                          Assert.True(DirectCast(.Controls.Find(plano, True)(0), RadioButton).Checked)
                          Assert.True(.Controls.Find(figura, True)(0).Visible)
                          Assert.True(.Criar_CNC.Enabled AndAlso .Button2.Enabled)
                      End With
                  End Sub)
    End Sub

    ' Gear A, tool radius 0 (33 for the 66 end mill, 40 for the 80 disc), RPM 1200, feed 700.
    <Theory>
    <InlineData("Variaxis", "161", "66", "S1200 M3|G94 F700|G1 Z15,142 C26,921 F700|G1 Y-61,191 Z9,762 C15,986")>
    <InlineData("i300", "disco", "80", "G97 S1200 F700 M3|G0 Z15,142 C[-26,921+#24]|G1 Y-68,191 Z9,762 C[-15,986+#24]")>
    <InlineData("Okuma radial", "162", "", "M13 SB= 1200 M242 F700|G0 X15,055 C[-26,921+V132]|G1 Y-72,753 F700")>
    <InlineData("Okuma longitudinal", "161", "66", "M13 SB= 1200 M242 F700|G0 X15,142 C[-26,921+V132]|G1 Y-61,191 X9,762 C[-15,986+V132]|NEND4")>
    Public Sub Acabamento_segue_a_evolvente_da_roda(nome As String, ferramenta As String, diametro As String, esperado As String)
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina(nome)
                      With Forms.Invo
                          Select Case ferramenta
                              Case "161" : .RBF161.Checked = True
                              Case "disco" : .RBdisco.Checked = True
                              Case "162" : .RBF162.Checked = True : .D162c.SelectedIndex = 0
                          End Select
                          If diametro <> "" Then .Dferrc.Text = diametro : .Rcferrc.Text = "0"
                          .RPMacabc.Text = "1200" : .AVANCOacabc.Text = "700"
                          .Criar_CNC.PerformClick()
                          .Criar_CNC.PerformClick()
                      End With
                      Dim texto = Programa_CNC()
                      For Each linha In esperado.Split("|"c)
                          Assert.Contains(linha & Environment.NewLine, texto)
                      Next
                      Assert.Equal(texto, Clipboard.GetText())
                      DXF_legivel(caminho & nomearq & "_invo.DXF")
                      ' The end mill and disc outlines go to Matrix_acab.txt; tool 162 writes none.
                      Assert.Equal(ferramenta <> "162", File.ReadAllText(caminho & "Matrix_acab.txt").Length > 0)
                      Assert.Equal("Fim", Mensagens.Last())
                  End Sub)
    End Sub

    ' Without the central slot, the program has no slot block N100, and no call of it.
    <Theory>
    <InlineData("Variaxis")>
    <InlineData("i300")>
    Public Sub Acabamento_sem_canal_central_nao_chama_o_bloco_N100(nome As String)
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina(nome)
                      Forms.Invo.Canal_central.Checked = False
                      Forms.LOGform.Lista_de_pontos.Text = ""
                      Forms.Invo.Criar_CNC.PerformClick()
                      Assert.Contains("N200 ( Inicio corte evolvente Flanco 1 )", Programa_CNC())
                      Assert.DoesNotContain("N100", Programa_CNC())
                      Assert.DoesNotContain("H100", Programa_CNC())
                  End Sub)
    End Sub

    <Theory>
    <InlineData("Okuma radial", " G52 BA = 104,076|V131 = [ V131 - 3,559]")>
    <InlineData("i300", "G00 B104,076|#25 = #25-[3,559]" & vbCrLf & "#24 = #24+#25")>
    Public Sub Acabamento_helicoidal_gira_C_pelo_passo_da_helice(nome As String, esperado As String)
        Na_janela(Sub()
                      Atras_da_licenca("3", "25", "40", "15")
                      Maquina(nome)
                      Forms.Invo.Criar_CNC.PerformClick()
                      For Each linha In esperado.Replace(vbCrLf, Environment.NewLine).Split("|"c)
                          Assert.Contains(linha & Environment.NewLine, Programa_CNC())
                      Next
                  End Sub)
    End Sub

    ' Gear A, 66 x 1.5 tool: the centre pass sits on the root, Y = -(55.332/2 + 33) = -60.666,
    ' from Z -0.75 to 0.75 (half the 1.5 width each side of the gap centre).
    <Theory>
    <InlineData("Variaxis", "S1500 M3|G94 F450|G1 Y-60,666 Z-0,750")>
    <InlineData("i300", "G97 S1500 F450 M3|G1 Y-60,666 Z-0,750")>
    <InlineData("Okuma radial", "M13 SB= 1500 M242 F450|G1 Y-60,666 X-0,750")>
    Public Sub Desbaste_do_vao_passa_no_fundo_do_vao(nome As String, esperado As String)
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina(nome)
                      Forms.Invo.RPMdesbc.Text = "1500"
                      Forms.Invo.AVANCOdesbc.Text = "450"
                      Forms.Invo.Button2.PerformClick()
                      Dim texto = Programa_CNC()
                      For Each linha In esperado.Split("|"c)
                          Assert.Contains(linha & Environment.NewLine, texto)
                      Next
                      Assert.Equal(texto, Clipboard.GetText())
                      Assert.True(File.ReadAllLines(caminho & "Matrix_vao.txt").Length Mod 4 = 0)
                      DXF_legivel(caminho & nomearq & "_vao.DXF")
                      Assert.Equal("Programa criado", Mensagens.Last())
                  End Sub)
    End Sub

    ' Gear A, tool 162 on Okuma: each pass goes 2·1,8 deeper from DE1 64, to 60,4 and 56,8, and
    ' the last is held at DUI 55,332 (Y -70,689). A depth of 0 puts the one pass at DUI too, also
    ' once the root diameter on the sheet has been changed.
    <Fact>
    Public Sub Desbaste_com_a_ferramenta_162_chega_ao_diametro_DUI()
        Na_janela(Sub()
                      Try
                          Atras_da_licenca("2", "30", "20", "0")
                          Maquina("Okuma radial")
                          With Forms.Invo
                              .RBF162desb.Checked = True : .D162Dc.SelectedIndex = 0 : .Prof162c.Text = "1,8"
                              .Button2.PerformClick()
                              Assert.Equal({"G1 Y-73,070 X9,087", "G1 Y-71,379 X8,471", "G1 Y-70,689 X8,220"}, Programa_CNC().Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(l) l.StartsWith("G1 Y")))
                              .Prof162c.Text = "0"
                              Forms.Folha1.Ajustar.PerformClick()
                              Forms.Folha1.DI1c.Text = "54"
                              .Button2.PerformClick()
                              Assert.Equal({"G1 Y-70,689 X8,220"}, Programa_CNC().Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(l) l.StartsWith("G1 Y")))
                          End With
                      Finally
                          Engrenagem("2", "30", "20", "0")
                      End Try
                  End Sub)
    End Sub

    ' Ellipse roughing on gear A: diameter 74 and B 20° give one centred pass at
    ' Y = -(74/2 + 33) = -70 with B tilted to 90 - 20 = 70.
    <Fact>
    Public Sub Desbaste_elipse_transfere_diametro_e_angulo_B()
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina("Okuma radial")
                      Forms.Invo.OPD3.Checked = True
                      Forms.Invo.Activate()
                      Forms.Invo.OPD3.Focus()
                      Forms.Invo.Button3.PerformClick()
                      With Forms.Desbaste_Elipse
                          Assert.True(.Visible)
                          .TextBox1.Text = "74"
                          .TextBox2.Text = "20"
                          .Button3.PerformClick()
                          .Button2.PerformClick()
                          .Visible = False
                      End With
                      Assert.Equal("74", Forms.Invo.DUDesbIncl1c.Text)
                      Forms.Invo.Button2.PerformClick()
                      Dim texto = Programa_CNC()
                      Assert.Contains("G52 BA=70,000" & Environment.NewLine, texto)
                      Assert.Contains("G1 Y-70,000 X-0,750" & Environment.NewLine, texto)
                      Assert.Equal(1, texto.Split({"G1 Y"}, StringSplitOptions.None).Length - 1)
                  End Sub)
    End Sub

    ' Radial or longitudinal order, and the root shape. The root point of gear A (d 56.395, just
    ' above DB1) lies π/60 + inv 20° = 3.854° off the gap centre: parallel keeps the slot there
    ' (56.395/2·sin 3.854° = 1.895) with C 0, angular puts it at 0 and turns C by -3.854 instead.
    <Fact>
    Public Sub Opcoes_mudam_ordem_e_formato_do_pe()
        Na_janela(Sub()
                      Try
                          Atras_da_licenca("2", "30", "20", "0")
                          Maquina("Okuma longitudinal")
                          Forms.Invo.OpçõesToolStripMenuItem.PerformClick()
                          Forms.Opções_invo.vao2.Checked = True
                          Forms.Opções_invo.Button1.PerformClick()
                          Assert.False(Forms.Opções_invo.Visible)
                          Assert.Equal(2, RadiORlong)
                          Assert.Equal(2.0F, Alinhape)
                          Forms.Invo.Criar_CNC.PerformClick()
                          Assert.Contains("Usando Okuma Multus U3000 P300s Longitudinal", Mensagens)
                          Assert.Contains("G0 Y-60,666 X0,000 C[-3,854+V136]" & Environment.NewLine, Programa_CNC())
                          Forms.Opções_invo.vao1.Checked = True
                          Forms.Invo.Criar_CNC.PerformClick()
                          Assert.Contains("G0 Y-60,666 X1,895 C[0,000+V136]" & Environment.NewLine, Programa_CNC())
                      Finally
                          Forms.Opções_invo.Radialprime.Checked = True
                          Forms.Opções_invo.vao1.Checked = True
                      End Try
                  End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_e_abrir_devolvem_os_mesmos_dados()
        Na_janela(Sub()
                      Atras_da_licenca("3", "25", "40", "15")
                      Maquina("Okuma radial")
                      With Forms.Invo
                          .RBF162desb.Checked = True : .D162Dc.SelectedIndex = 1
                          .RPMacabc.Text = "1234" : .Passo_usic.Text = "7,5" : .Canal_central.Checked = False : .senthelesq.Checked = True
                          Dim antes = Campos()
                          .SalvarToolStripMenuItem.PerformClick()
                          Dim arquivo = caminhoinvo & nomeinvo
                          Assert.True(File.Exists(arquivo))
                          .RBF161desb.Checked = True : .RPMacabc.Text = "1" : .Passo_usic.Text = "1" : .Canal_central.Checked = True : .sentheldir.Checked = True
                          .OpenFileDialog2.FileName = arquivo
                          Outro_dialogo = Sub(f) f.AcceptButton.PerformClick()
                          .AbrirToolStripMenuItem.PerformClick()
                          Assert.Equal(antes, Campos())
                      End With
                  End Sub)
    End Sub

    Private Shared Function Campos() As String
        With Forms.Invo
            ' Opening formats the numbers to casa places again, so the values are compared.
            Return String.Join("|", .RBF162desb.Checked, .D162Dc.SelectedIndex, CDbl(.DferrDc.Text), CDbl(.RcferrDc.Text), CDbl(.RPMacabc.Text),
                               CDbl(.Passo_usic.Text), .Canal_central.Checked, .senthelesq.Checked, CDbl(.Dlimusic.Text), CDbl(.EixoB_helc.Text), .Planoxyz.Checked, .EixoC.Checked)
        End With
    End Function

    <Fact>
    Public Sub Preview_mostra_o_percurso_e_listagem_abre_LOGform()
        Na_janela(Sub()
                      Try
                          Atras_da_licenca("2", "30", "20", "0")
                          Maquina("Okuma radial")
                          With Forms.Invo
                              .mostr_CNC.Checked = True
                              Assert.True(Forms.LOGform.Visible)
                              Assert.Equal(New Size(600, 720), Forms.LOGform.Size)
                              .mostr_CNC.Checked = False
                              Assert.False(Forms.LOGform.Visible)
                              Assert.False(.analisegeo.Enabled)
                              .RBF162.Checked = True : .D162c.SelectedIndex = 0
                              .Criar_CNC.PerformClick()
                              .analisegeo.Checked = True
                              Assert.Equal("Preview - Fresamento evolvente - Acabamento do dente", Forms.Preview.Text)
                              Assert.Equal(1, PrevInvoyn)
                              Forms.Preview.CheckBox1.Checked = True
                              Forms.Preview.Button3.PerformClick()
                              Assert.NotNull(Forms.Preview.PictureBox2.Image)
                              .analisegeo.Checked = False
                              .Button2.PerformClick()
                              .analisegeo.Checked = True
                              Assert.Equal("Preview - Fresamento evolvente - Desbaste do Vão", Forms.Preview.Text)
                              Forms.Preview.CheckBox1.Checked = True
                              Forms.Preview.Button3.PerformClick()
                              .analisegeo.Checked = False
                              Assert.False(Forms.Preview.Visible)
                          End With
                      Finally
                          PrevInvoyn = 0
                          PrevInvoVao = 0
                          ' Preview cancels its own closing and then touches Invo and Sem_fim_e_Coroa;
                          ' when the test host closes the forms at its end that hangs it, so the
                          ' default instance is dropped here (a later use makes a new one).
                          Forms.Preview = Nothing
                      End Try
                  End Sub)
    End Sub

    ' m 3, z 24/40, 15° helix: DB1 = 74.540·cos 20.647° = 69.7523, shown rounded down as 69.752.
    ' A limit of 60 is raised above the base diameter, to 69.7523 + 0.013 = 69.765, before any
    ' point, so that every point of the flank has a real angle.
    <Theory>
    <InlineData("Variaxis")>
    <InlineData("i300")>
    <InlineData("Okuma radial")>
    <InlineData("Okuma longitudinal")>
    Public Sub Diametro_limite_sobe_ao_diametro_de_base(nome As String)
        Na_janela(Sub()
                      Atras_da_licenca("3", "24", "40", "15")
                      Maquina(nome)
                      Forms.Invo.Dlimusic.Text = "60"
                      Forms.LOGform.Lista_de_pontos.Text = ""
                      Forms.Invo.Criar_CNC.PerformClick()
                      Assert.Equal("69,765", Forms.Invo.Dlimusic.Text)
                      Assert.Contains("diâmetro de usinagem não pode ser menor que o diâmetro de base", Mensagens)
                      Assert.Contains("G1", Programa_CNC())
                      Assert.DoesNotContain("NaN", Programa_CNC())
                  End Sub)
    End Sub

    ' An empty tool field is read as a number and stops the run before a program is made.
    <Theory>
    <InlineData("Dferrc")>
    <InlineData("Lferrc")>
    Public Sub Campo_de_ferramenta_vazio_para_antes_do_programa(campo As String)
        Na_janela(Sub()
                      Atras_da_licenca("2", "30", "20", "0")
                      Maquina("Okuma radial")
                      Forms.LOGform.Lista_de_pontos.Text = "anterior"
                      Forms.Invo.Controls.Find(campo, True)(0).Text = ""
                      Assert.Throws(Of InvalidCastException)(Sub() Forms.Invo.Criar_CNC.PerformClick())
                      Assert.Equal("anterior", Programa_CNC())
                  End Sub)
    End Sub
End Class
