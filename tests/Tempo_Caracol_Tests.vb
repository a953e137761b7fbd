''' <summary>
''' Especiais → Cálculo tempo de corte com Caracol (Tempo_Caracol): depth, passes, cutting time,
''' saving, print preview and printing, and the gear data taken from Folha1.
''' Two studies are used:
''' A (Livre): Mn 2,25; Z 49; α 20; β 0; DE 114,75; DI 105; face 26; hob Ø90, 1 start, both right;
'''   2 passes, second 1,5 deep; RPM 190 / 240; feed 4,5 / 6; margins 0.
''' B (Roda2 of Folha1's gear Mn 3, Z 25 x 40, α 20, β 15): hob Ø100, 2 starts, hob right, gear
'''   left; 1 pass; margins 2 (start) and 1 (end) on the first pass.
''' </summary>
Public Class Tempo_Caracol_Tests

    ''' <summary>
    ''' Opens the window the way a user does, through Folha1's menu item, then returns
    ''' Forms.Tempo_Caracol. Every test drives that shared instance, so any state an earlier step
    ''' leaves there, such as a chosen file name, carries into later steps.
    ''' </summary>
    Private Shared Function Abre() As Tempo_Caracol
        Forms.Folha1.CálculoTempoDeCorteComCaracolToolStripMenuItem.PerformClick()
        Return Forms.Tempo_Caracol
    End Function

    ''' <summary>Types a gear into Folha1 and presses Calcular (DEMO licence: Calcular checks it).</summary>
    Private Shared Sub Calcula_engrenagem(mn As String, z1 As String, z2 As String, beta As String)
        ' Alfac is always set to 20, so every gear typed here has a 20° pressure angle. That is
        ' the α 20 the hand calculations in the tests assume.
        With Forms.Folha1
            .MNc.Text = mn : .Z1c.Text = z1 : .Z2c.Text = z2 : .Alfac.Text = "20" : .Betac.Text = beta
            .Calcular.PerformClick()
        End With
    End Sub

    ''' <summary>Study A, typed into the Livre fields.</summary>
    Private Shared Function Estudo_A() As Tempo_Caracol
        Dim t = Abre()
        ' RadioButton5 is the Livre option, so the typed Mn, Z, α, β and diameters are used as
        ' given rather than copied from Folha1. CheckBox1 on with CheckBox2 off gives the two-pass
        ' study, and TextBox10 holds the second pass depth of 1,5.
        t.RadioButton5.Checked = True
        t.MnTCc.Text = "2,25" : t.ZTCc.Text = "49" : t.AlfaTCc.Text = "20" : t.BetaTCc.Text = "0"
        t.DeTCc.Text = "114,75" : t.DiTCc.Text = "105" : t.TextBox2.Text = "26"
        t.TextBox17.Text = "90" : t.TextBox4.Text = "1" : t.RadioButton1.Checked = True : t.RadioButton11.Checked = True
        t.CheckBox1.Checked = True : t.CheckBox2.Checked = False : t.TextBox10.Text = "1,5"
        t.TextBox3.Text = "190" : t.TextBox5.Text = "4,5" : t.TextBox15.Text = "240" : t.TextBox16.Text = "6"
        t.TextBox21.Text = "0" : t.TextBox22.Text = "0" : t.TextBox23.Text = "0" : t.TextBox24.Text = "0"
        ' Button3 is pressed only after every input is in place. It works out the cutting depth
        ' and enables Button2, so the passes step cannot run before it.
        t.Button3.PerformClick()
        Return t
    End Function

    ''' <summary>Study A up to its times (passes and time pressed behind the licence check).</summary>
    Private Shared Function Estudo_A_calculado() As Tempo_Caracol
        Dim t = Estudo_A()
        ' The order is fixed: Button2 computes the passes, and only then is Button1, which
        ' computes the times, enabled and visible. Pressing Button1 first would leave the time
        ' fields empty.
        Licenciado(Sub()
                       t.Button2.PerformClick()
                       t.Button1.PerformClick()
                   End Sub)
        Return t
    End Function

    ''' <summary>
    ''' Searches the control tree depth first, recursing into every container, and returns the first
    ''' Button whose text matches exactly. When no button matches it returns Nothing, and a caller
    ''' that chains PerformClick then fails with a NullReferenceException.
    ''' </summary>
    Private Shared Function Botao(c As Control, texto As String) As Button
        For Each filho As Control In c.Controls
            If TypeOf filho Is Button AndAlso filho.Text = texto Then Return filho
            Dim achado = Botao(filho, texto)
            If achado IsNot Nothing Then Return achado
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Roda1_e_Roda2_trazem_a_engrenagem_calculada_em_Folha1()
        Na_janela(Sub()
                      ' Mn 3, β 15: mt = 3 / cos 15° = 3,10583. Roda1 Z 25: DP 77,646, DE = DP + 2·3 = 83,646,
                      ' DI = DP − 2·1,167·3 = 70,644. Roda2 Z 40: DP 124,233, DE 130,233, DI 117,231.
                      Calcula_engrenagem("3", "25", "40", "15")
                      Dim t = Abre()
                      ' RadioButton3 selects Roda1. The fields are filled from Folha1 with three
                      ' decimals and DE becomes read-only. With β 15 the gear-hand option
                      ' RadioButton2 is shown.
                      t.RadioButton3.Checked = True
                      Assert.Equal({"3,000", "25,000", "20,000", "15,000", "83,646", "70,644"}, {t.MnTCc.Text, t.ZTCc.Text, t.AlfaTCc.Text, t.BetaTCc.Text, t.DeTCc.Text, t.DiTCc.Text})
                      Assert.True(t.DeTCc.ReadOnly)
                      Assert.True(t.RadioButton2.Visible)
                      ' Switching to Roda2 changes only Z and the two diameters, because Mn, α and
                      ' β belong to the gear pair.
                      t.RadioButton4.Checked = True
                      Assert.Equal({"40,000", "130,233", "117,231"}, {t.ZTCc.Text, t.DeTCc.Text, t.DiTCc.Text})
                      ' Back on Livre, the diameters can be typed again.
                      t.RadioButton5.Checked = True
                      Assert.False(t.DeTCc.ReadOnly)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Roda1_sem_engrenagem_calculada_volta_para_Livre()
        Na_janela(Sub()
                      ' The gear is calculated first so that Folha1 holds results. Ajustar and a
                      ' zero DE1c then give the state of a gear that was never calculated.
                      Calcula_engrenagem("2", "30", "20", "0")
                      Dim t = Abre()
                      t.RadioButton5.Checked = True
                      t.DeTCc.Text = "100"
                      ' AD1c is read before Ajustar runs and written back in Finally, and the gear
                      ' is calculated again. This leaves Folha1 with a calculated gear for later
                      ' tests that use the same forms.
                      Dim fator = Forms.Folha1.AD1c.Text
                      Try
                          ' Folha1's outside diameter cleared to 0 (Ajustar dados), as before any calculation.
                          Forms.Folha1.Ajustar.PerformClick()
                          Forms.Folha1.DE1c.Text = "0"
                          ' Picking Roda1 with DE 0 shows the message and falls back to Livre. The
                          ' DE of 100 typed under Livre stays untouched.
                          t.RadioButton3.Checked = True
                          Assert.Equal({"Engrenagem não calculada"}, Mensagens)
                          Assert.True(t.RadioButton5.Checked)
                          Assert.Equal("100", t.DeTCc.Text)
                      Finally
                          Forms.Folha1.AD1c.Text = fator
                          Calcula_engrenagem("2", "30", "20", "0")
                      End Try
                  End Sub)
    End Sub

    <Fact>
    Public Sub Profundidade_de_corte_e_metade_da_diferenca_dos_diametros()
        Na_janela(Sub()
                      Dim t = Abre()
                      t.RadioButton5.Checked = True
                      ' Only DE and DI enter the depth. Button3 also works without Licenciado, so
                      ' the depth step is not behind the licence check.
                      t.DeTCc.Text = "100"
                      t.DiTCc.Text = "91"
                      t.Button3.PerformClick()
                      ' (100 − 91) / 2 = 4,5
                      Assert.Equal("4,5", t.TextBox18.Text)
                      ' Blue is the colour the depth takes once computed. In another test, times
                      ' that have gone stale turn red.
                      Assert.Equal(Color.Blue, t.TextBox18.ForeColor)
                      Assert.True(t.Button2.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Calcular_passadas_e_recusado_na_licenca_DEMO()
        Na_janela(Sub()
                      Dim t = Estudo_A()
                      ' TextBox9 is cleared and Button1 disabled beforehand. The assertions then
                      ' prove that the refused Button2 wrote no depth and enabled nothing.
                      t.TextBox9.Text = ""
                      t.Button1.Enabled = False
                      t.Button2.PerformClick()
                      Assert.Equal({"Você precisa comprar a licença para usar essa função"}, Mensagens)
                      Assert.Equal("", t.TextBox9.Text)
                      Assert.False(t.Button1.Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Calcular_passadas_de_engrenagem_helicoidal_em_uma_passada()
        Na_janela(Sub()
                      Calcula_engrenagem("3", "25", "40", "15")
                      Dim t = Estudo_A()
                      ' After Estudo_A, choosing Roda2 replaces the Livre values with Folha1's
                      ' second gear. The hob becomes Ø100 with 2 starts. The gear turns left
                      ' through RadioButton2 while the hob stays right, so the hands differ and γ
                      ' is added to β.
                      t.RadioButton4.Checked = True
                      t.TextBox17.Text = "100" : t.TextBox4.Text = "2" : t.RadioButton2.Checked = True
                      t.CheckBox1.Checked = False : t.TextBox21.Text = "2" : t.TextBox23.Text = "1"
                      t.Button3.PerformClick()
                      Licenciado(Sub() t.Button2.PerformClick())
                      ' One pass: depth = (130,233 − 117,231) / 2 = 6,501.
                      ' Approach X = √(6,501·((100 + 130,233 − 6,501) / cos²15° − 130,233))
                      '            = √(6,501·(223,732 / 0,933013 − 130,233)) = √(6,501·109,562) = 26,688; + 2 = 28,69.
                      ' Hob lead angle γ = atan(3·2 / (100 − 2,334·3)) = atan(6 / 92,998) = 3,6915°; hands differ:
                      ' β + γ = 18,6915°. Exit = 3·cos 15°·tan 18,6915° / tan 20° = 2,8978·0,33832 / 0,36397 = 2,6935; + 1 = 3,69.
                      Assert.Equal({"6,501", "28,69", "3,69", "26,69", "2,69"}, {t.TextBox9.Text, t.TextBox11.Text, t.TextBox12.Text, t.TextBox14.Text, t.TextBox13.Text})
                      ' With one pass, GroupBox5 stays hidden. M1p is still empty because only
                      ' Button1 fills the times.
                      Assert.False(t.GroupBox5.Visible)
                      Assert.True(t.Button1.Enabled And t.Button1.Visible)
                      Assert.Equal("", t.M1p.Text)
                  End Sub)
    End Sub

    ''' <summary>Study A's exit distance with the hob swivelled by β ∓ γ (β 15°, γ = 1,5208°).</summary>
    <Theory>
    <InlineData(True, True, "1,43")>
    <InlineData(False, False, "1,43")>
    <InlineData(True, False, "1,77")>
    <InlineData(False, True, "1,77")>
    Public Sub Helices_do_mesmo_sentido_subtraem_o_angulo_do_caracol(engrenagem_direita As Boolean, caracol_direita As Boolean, saida As String)
        Na_janela(Sub()
                      Dim t = Estudo_A()
                      t.BetaTCc.Text = "15"
                      ' RadioButton1 and RadioButton2 give the gear's hand, right or left.
                      ' RadioButton11 and RadioButton12 give the hob's hand. Both sides of each
                      ' pair are set, so every row of the table fixes both hands outright.
                      t.RadioButton1.Checked = engrenagem_direita : t.RadioButton2.Checked = Not engrenagem_direita
                      t.RadioButton11.Checked = caracol_direita : t.RadioButton12.Checked = Not caracol_direita
                      Licenciado(Sub() t.Button2.PerformClick())
                      ' Same hand: 2,25·cos 15°·tan(15° − 1,5208°) / tan 20° = 2,1733·0,23969 / 0,36397 = 1,43;
                      ' opposite hands: 2,1733·tan 16,5208° / tan 20° = 2,1733·0,29661 / 0,36397 = 1,77.
                      Assert.Equal(saida, t.TextBox12.Text)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Tempo_de_corte_em_duas_passadas_conferido_a_mao()
        Na_janela(Sub()
                      Dim t = Estudo_A_calculado()
                      ' Depth (114,75 − 105) / 2 = 4,875; first pass 4,875 − 1,5 = 3,375.
                      ' Approach √(3,375·(90 − 3,375)) = √292,36 = 17,10 (β 0), reused for the 2nd pass.
                      ' γ = atan(2,25 / (90 − 2,334·2,25)) = atan(2,25 / 84,7485) = 1,5208°;
                      ' exit 2,25·tan 1,5208° / tan 20° = 2,25·0,026549 / 0,36397 = 0,16.
                      ' Travel 26 + 17,10 + 0,16 = 43,26 mm per pass.
                      ' 1st: 49·43,26 / (190·1·4,5) = 2119,74 / 855 = 2,479 min = 148,75 s → 0h 2min 28seg.
                      ' 2nd: 2119,74 / (240·1·6) = 1,472 min = 88,32 s → 0h 1min 28seg.
                      ' Total 3,951 min = 237,08 s → 0h 3min 57seg.
                      Assert.Equal({"2,48", "1,47", "3,95"}, {t.M1p.Text, t.M2p.Text, t.Mt.Text})
                      ' Seconds are rounded: 148,75 → 149, 88,32 → 88 and 237,08 → 237.
                      Assert.Equal({"149", "88", "237"}, {t.S1p.Text, t.S2p.Text, t.St.Text})
                      ' The HMS text drops the fraction instead of rounding, so 148,75 s reads
                      ' 2min 28seg, not 29.
                      Assert.Equal({"0h 2min 28seg", "0h 1min 28seg", "0h 3min 57seg"}, {t.HMS1p.Text, t.HMS2p.Text, t.HMSt.Text})
                      ' tempoinvalido is 1 while the shown times match the inputs. Later tests
                      ' expect 2 once an input changes.
                      Assert.Equal(1, tempoinvalido)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Mudar_o_caracol_depois_do_calculo_esconde_Calcular_tempo()
        Na_janela(Sub()
                      Dim t = Estudo_A_calculado()
                      ' Changing the hob diameter after the times hides Button1, turns the times
                      ' red and sets tempoinvalido to 2. The passes must be computed again before
                      ' new times.
                      t.TextBox17.Text = "80"
                      Assert.False(t.Button1.Visible)
                      Assert.Equal(Color.Red, t.M1p.ForeColor)
                      Assert.Equal(2, tempoinvalido)
                  End Sub)
    End Sub

    ' Times worked out from Folha1's gear 1, then the Livre option: they are stale, and saving is refused.
    <Fact>
    Public Sub Passar_para_Livre_depois_do_calculo_invalida_os_tempos()
        Na_janela(Sub()
                      Calcula_engrenagem("3", "25", "40", "15")
                      Dim t = Estudo_A()
                      t.RadioButton3.Checked = True
                      ' Button3 runs again after Roda1 is chosen, so the depth comes from Roda1's
                      ' diameters and not from Study A's.
                      t.Button3.PerformClick()
                      Licenciado(Sub()
                                     t.Button2.PerformClick()
                                     t.Button1.PerformClick()
                                 End Sub)
                      Assert.Equal(1, tempoinvalido)
                      ' Moving to Livre counts as a change even though no number was typed. The
                      ' times computed for Roda1 become stale.
                      t.RadioButton5.Checked = True
                      Assert.Equal(2, tempoinvalido)
                      t.SalvarEstudoToolStripMenuItem1.PerformClick()
                      Assert.Equal({"Dados desatualizados. Atualize os valores do tempo antes de salvar"}, Mensagens)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Salvar_e_Salvar_como_gravam_o_estudo_em_txt()
        Na_janela(Sub()
                      Dim casa = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                      Dim primeiro = Path.Combine(casa, "caracol_A.txt"), segundo = Path.Combine(casa, "caracol_A2.txt")
                      ' Both files are deleted first, so each assertion sees only what this run
                      ' writes.
                      File.Delete(primeiro) : File.Delete(segundo)
                      Dim t = Estudo_A_calculado()
                      ' The handler given to Outro_dialogo receives the dialog form and presses
                      ' its Save button, so SaveFileDialog4 keeps the FileName set below.
                      Outro_dialogo = Sub(f) Botao(f, "Save").PerformClick()
                      Try
                          t.SaveFileDialog4.FileName = primeiro
                          t.SalvarEstudoToolStripMenuItem1.PerformClick()
                          ' The stored folder and name, joined, give back the chosen path.
                          Assert.Equal(primeiro, caminhoTempo & nomeTempo)
                          Dim linhas = File.ReadAllLines(primeiro)
                          Assert.Contains("Profundidade de Corte                     : 4,875", linhas)
                          Assert.Contains("Em HMS (Horas Minutos Segundos)           : 0h 3min 57seg", linhas)
                          ' Named now: Salvar writes again with no dialog.
                          Outro_dialogo = Nothing
                          ' The file is deleted so that its existence afterwards proves the second
                          ' Salvar wrote it again.
                          File.Delete(primeiro)
                          t.SalvarEstudoToolStripMenuItem1.PerformClick()
                          Assert.True(File.Exists(primeiro))
                          Outro_dialogo = Sub(f) Botao(f, "Save").PerformClick()
                          t.SaveFileDialog4.FileName = segundo
                          t.SalvarEstudoComoToolStripMenuItem.PerformClick()
                          ' The first four lines are left out of the comparison. From the fifth
                          ' line on, both files must match.
                          Assert.Equal(File.ReadAllLines(primeiro).Skip(4), File.ReadAllLines(segundo).Skip(4))
                          ' The title now shows the name chosen in Salvar como, so the next save
                          ' goes to segundo.
                          Assert.Equal("Roda dentada - " & nomeTempo, t.Text)
                          ' The top-level Arquivo item saves the named study again, never the worm's file.
                          Dim semfim = caminhosf & nomesf
                          ' Both files are removed so that existence shows which file the
                          ' top-level item wrote.
                          File.Delete(semfim) : File.Delete(segundo)
                          t.SalvarEstudoToolStripMenuItem.PerformClick()
                          Assert.True(File.Exists(segundo))
                          Assert.False(File.Exists(semfim))
                          t.SairToolStripMenuItem.PerformClick()
                          Assert.True(t.IsDisposed)
                      Finally
                          ' caminhoTempo and nomeTempo are shared values, so they are reset here.
                          ' Later tests then start with no named study and with "Tempo_Corte".
                          caminhoTempo = Nothing
                          nomeTempo = "Tempo_Corte"
                      End Try
                  End Sub)
    End Sub

    <Theory>
    <InlineData("SalvarEstudoToolStripMenuItem1")>
    <InlineData("SalvarEstudoComoToolStripMenuItem")>
    Public Sub Salvar_com_dados_desatualizados_e_recusado(item As String)
        Na_janela(Sub()
                      Dim t = Estudo_A_calculado()
                      ' A new face width after the times makes the data stale. Both save items
                      ' must refuse it before any dialog opens, so dialogos stays 0.
                      t.TextBox2.Text = "30"
                      Dim dialogos = 0
                      Outro_dialogo = Sub(f) dialogos += 1
                      ' Both save items, and the print items used below, are looked up by name in
                      ' SalvarEstudoToolStripMenuItem's DropDownItems.
                      CType(t.SalvarEstudoToolStripMenuItem.DropDownItems(item), ToolStripMenuItem).PerformClick()
                      Assert.Equal({"Dados desatualizados. Atualize os valores do tempo antes de salvar"}, Mensagens)
                      Assert.Equal(0, dialogos)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Visualizar_impressao_e_Imprimir_montam_o_estudo()
        Na_janela(Sub()
                      Dim t = Estudo_A_calculado()
                      Dim previa As PrintPreviewDialog = Nothing
                      ' The handler keeps the preview it is given and closes it at once, so
                      ' PerformClick returns.
                      Outro_dialogo = Sub(f)
                                          previa = f
                                          f.Close()
                                      End Sub
                      t.VisualizarImpressãoToolStripMenuItem.PerformClick()
                      Assert.Same(t.PrintPreviewDialog4, previa)
                      Assert.Same(t.PrintDocument4, previa.Document)
                      ' Opening the preview has already filled printdoc with the study text.
                      Assert.Contains("Em Minutos                                : 3,95", printdoc)
                      ' No printer here, so the preview cannot lay out a page: the page is drawn as the
                      ' preview draws it, through the document's PrintPage handler.
                      Using pagina As New Bitmap(827, 1169), g = Graphics.FromImage(pagina)
                          g.Clear(Color.White)
                          ' The margin rectangle leaves 100 on each side: 827 − 200 = 627 and 1169
                          ' − 200 = 969.
                          GetType(Printing.PrintDocument).GetMethod("OnPrintPage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(t.PrintDocument4, {New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 627, 969), New Rectangle(0, 0, 827, 1169), Nothing)})
                          ' Row 106 lies just below the top margin. A pixel that is not white
                          ' between x 100 and 499 shows that the handler drew text from the
                          ' margin.
                          Assert.True(Enumerable.Range(100, 400).Any(Function(x) pagina.GetPixel(x, 106).ToArgb() <> Color.White.ToArgb()))
                      End Using
                      ' printdoc is emptied so the final assertion proves Imprimir rebuilt the
                      ' text itself.
                      printdoc = ""
                      Try
                          t.ImprimirToolStripMenuItem.PerformClick()
                      Catch ex As Printing.InvalidPrinterException
                          ' No printer on this machine: printing stops at the platform.
                      End Try
                      ' printdoc is filled before printing reaches the platform, so the text is
                      ' there even when no printer exists.
                      Assert.Contains("Em HMS (Horas Minutos Segundos)           : 0h 3min 57seg", printdoc)
                  End Sub)
    End Sub

    <Theory>
    <InlineData("VisualizarImpressãoToolStripMenuItem")>
    <InlineData("ImprimirToolStripMenuItem")>
    Public Sub Imprimir_sem_tempo_calculado_e_recusado(item As String)
        Na_janela(Sub()
                      Dim t = Estudo_A()
                      ' Only the passes are computed and Button1 is never pressed, so no time
                      ' exists to print.
                      Licenciado(Sub() t.Button2.PerformClick())
                      ' printdoc is set to a marker so the assertion shows that the refused item
                      ' left it unchanged.
                      printdoc = "anterior"
                      CType(t.SalvarEstudoToolStripMenuItem.DropDownItems(item), ToolStripMenuItem).PerformClick()
                      Assert.Equal({"Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o estudo."}, Mensagens)
                      Assert.Equal("anterior", printdoc)
                  End Sub)
    End Sub
End Class
