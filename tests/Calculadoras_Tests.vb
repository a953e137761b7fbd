''' <summary>
''' The calculator windows of the Ferramentas and Engenharia Reversa menus, opened through Folha1's
''' menu items and worked through their own buttons. Figures were worked out by hand (see each case).
''' </summary>
Public Class Calculadoras_Tests
    ''' <summary>
    ''' The nine calculator window types; Abrir closes any of them left open and checks that one
    ''' became visible, so each test starts its window with a fresh Load.
    ''' </summary>
    Private Shared ReadOnly Calculadoras As Type() = {GetType(Medida_sobre_pinos), GetType(Dentes_a_medir),
        GetType(Medida_sobre_dentes), GetType(Fator_X_pela_Medida_sobre_Dentes), GetType(EvolventeANG),
        GetType(Angulo_da_helice_em_um_diam_qualquer), GetType(Engrenagens_de_recambio), GetType(ER_M_pelo_W),
        GetType(ER_M_pelos_Diametros)}
    ''' <summary>
    ''' The refusal text the DEMO test expects once for each licensed button pressed outside
    ''' Licenciado.
    ''' </summary>
    Private Const Recusa As String = "Você precisa comprar a licença para usar essa função"

    ' Closes the calculator windows left open, then opens one as the user does: its menu item, so its
    ' Load runs on a new default instance.
    Private Shared Sub Abrir(item As ToolStripMenuItem)
        ' ToList takes a snapshot first, so closing a form does not change OpenForms while it is
        ' being enumerated.
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(j) Calculadoras.Contains(j.GetType())).ToList()
            f.Close()
        Next
        ' Goes through the same menu handler a user does, rather than creating the window
        ' directly.
        item.PerformClick()
        ' Only checks that some calculator window is visible, not which one; the caller then
        ' reaches it through Forms.
        Assert.Contains(System.Windows.Forms.Application.OpenForms.Cast(Of Form)(), Function(j) j.Visible AndAlso Calculadoras.Contains(j.GetType()))
    End Sub

    ' The shown figure, within the rounding of the casa decimals it is shown with.
    Private Shared Sub Confere(esperado As Double, caixa As TextBox)
        ' Shown figures are rounded to casa decimals, so they are off by at most half a unit of
        ' the last place; 0,6 of a unit leaves room for Double error. With casa 3 that is ±0,0006.
        Dim tolerancia = 0.6 * 10 ^ -casa
        ' CDbl reads the text in the current culture, the same one FormatNumber writes it in, so
        ' comma decimals parse.
        Assert.InRange(CDbl(caixa.Text), esperado - tolerancia, esperado + tolerancia)
    End Sub

    ' Types the texts into the boxes, in order.
    Private Shared Sub Digita(caixas As TextBox(), ParamArray textos As String())
        ' Pairs box and text by index: there must be at least as many texts as boxes, and any
        ' extra texts are ignored.
        For i = 0 To caixas.Length - 1
            caixas(i).Text = textos(i)
        Next
    End Sub

    ' m 2, α 20°, pin 3,5. External: inv αM = inv αt + dp/(m z cos α) − π/(2z) + 2x tg α/z and
    ' M = db/cos αM + dp; internal: inv αM = inv αt + π/(2z) − dp/(m z cos α) + 2x tg α/z and
    ' M = db/cos αM − dp; an odd z takes cos(90°/z) on the first term.
    ' z 30 external: 0,014904 + 0,062077 − 0,052360 = 0,024622, αM 23,4883°, 56,3816/0,917141 + 3,5 = 64,975.
    ' z 30 internal: 0,014904 + 0,052360 − 0,062077 = 0,005187, αM 14,1866°, 56,3816/0,969503 − 3,5 = 54,655.
    ' β 15°, z 40 internal: αt 20,6469°, inv αt 0,016453, db 77,5025, inv αM 0,009166, αM 17,0859°: 77,581.
    <Theory>
    <InlineData(False, "0", "30", "0", 64.97532)>
    <InlineData(False, "0", "31", "0,3", 67.8897)>
    <InlineData(True, "0", "30", "0", 54.65514)>
    <InlineData(True, "0", "31", "0", 56.59023)>
    <InlineData(True, "15", "40", "0", 77.581)>
    Public Sub Medida_sobre_pinos_externa_e_interna(interna As Boolean, beta As String, z As String, x As String, esperado As Double)
        Na_janela(Sub()
                      Abrir(Forms.Folha1.MedidaSobrePinosToolStripMenuItem)
                      Dim j = Forms.Medida_sobre_pinos
                      ' Order of the boxes: module 2, pressure angle 20, helix, teeth, profile
                      ' shift, pin 3,5.
                      Digita({j.Mlocalc, j.alfalocalc, j.betalocalc, j.zlocalc, j.xlocalc, j.dpinolocalc}, "2", "20", beta, z, x, "3,5")
                      ' The second radio button selects the internal gear, which the label checked
                      ' below must reflect.
                      If interna Then j.RadioButton2.Checked = True
                      Assert.Equal("Medida " & If(interna, "Entre", "Sobre") & " Pinos", j.Label7.Text)
                      ' The calculation runs inside Licenciado; without it, as the DEMO test
                      ' shows, the same click only shows Recusa.
                      Licenciado(Sub() j.Button1.PerformClick())
                      Confere(esperado, j.mmlocalc)
                  End Sub)
    End Sub

    ' k = α z/180 + 1/2, half up: 14,5 · 50/180 + 0,5 = 4,53 → 5.
    <Fact>
    Public Sub Dentes_a_medir_da_o_numero_de_dentes()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.NúmeroDeDentesAMedirToolStripMenuItem)
                      Dim j = Forms.Dentes_a_medir
                      ' TextBox1 takes the teeth and TextBox2 the pressure angle.
                      j.TextBox1.Text = "50"
                      j.TextBox2.Text = "14,5"
                      j.Button1.PerformClick()
                      Assert.Equal("5", j.TextBox3.Text)
                      Assert.Equal(Color.Blue, j.TextBox3.ForeColor)
                  End Sub)
    End Sub

    ' From Medida_sobre_dentes with z 50 (not Folha1's): 20 · 50/180 + 0,5 = 6,06 → 6, handed back.
    <Fact>
    Public Sub Dentes_a_medir_devolve_o_numero_a_Medida_sobre_dentes()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.MedidaSobreDentesToolStripMenuItem)
                      Dim w = Forms.Medida_sobre_dentes
                      ' In Medida_sobre_dentes, TextBox2 is the pressure angle and TextBox3 the
                      ' teeth; Button1 opens Dentes_a_medir from them.
                      w.TextBox2.Text = "20"
                      w.TextBox3.Text = "50"
                      w.Button1.PerformClick()
                      Dim j = Forms.Dentes_a_medir
                      ' The teeth are passed over, so the new window shows 50, not Folha1's z.
                      Assert.Equal("50", j.TextBox1.Text)
                      Assert.Equal("6", j.TextBox3.Text)
                      ' Button2, the hand-back, is asserted visible when the window is reached
                      ' from Medida_sobre_dentes.
                      Assert.True(j.Button2.Visible)
                      j.Button2.PerformClick()
                      ' The count lands in TextBox5, the box the W test types k into.
                      Assert.Equal("6", w.TextBox5.Text)
                  End Sub)
    End Sub

    ' W = m cos α ((k − 0,5) π + z inv αt) + 2 x m sin α.
    ' m 2, 20°, z 20, k 3: 2 · 0,939693 · (7,853982 + 20 · 0,014904) = 15,321.
    ' m 3, 20°, β 15°, z 40, x 0,2, k 5: αt 20,6469°, inv 0,016453: 2,819078 · (14,137167 + 0,658136) + 0,410424 = 42,120.
    <Theory>
    <InlineData("2", "0", "20", "0", "3", 15.32088)>
    <InlineData("3", "15", "40", "0,2", "5", 42.11953)>
    Public Sub Medida_sobre_dentes_da_a_medida_W(m As String, beta As String, z As String, x As String, k As String, esperado As Double)
        Na_janela(Sub()
                      Abrir(Forms.Folha1.MedidaSobreDentesToolStripMenuItem)
                      Dim j = Forms.Medida_sobre_dentes
                      ' Box order: module, pressure angle 20, helix, teeth, profile shift, teeth
                      ' to measure k; W appears in TextBox6.
                      Digita({j.TextBox1, j.TextBox2, j.TextBox7, j.TextBox3, j.TextBox4, j.TextBox5}, m, "20", beta, z, x, k)
                      ' Button2 is the W calculation; Button1 of this window opens Dentes_a_medir
                      ' instead.
                      Licenciado(Sub() j.Button2.PerformClick())
                      Confere(esperado, j.TextBox6)
                  End Sub)
    End Sub

    ' X = (W − m cos α ((k − 0,5) π + z inv αt)) / (2 m sin α).
    ' m 2, 20°, z 20, k 3, W 16: (16 − 15,320879)/1,368081 = 0,496. The helical W of the case above gives 0,200.
    <Theory>
    <InlineData("2", "0", "20", "16", "3", 0.49640)>
    <InlineData("3", "15", "40", "42,11953", "5", 0.2)>
    Public Sub Fator_X_pela_medida_sobre_dentes(m As String, beta As String, z As String, w As String, k As String, esperado As Double)
        Na_janela(Sub()
                      Abrir(Forms.Folha1.FatorXDistânciaWToolStripMenuItem)
                      Dim j = Forms.Fator_X_pela_Medida_sobre_Dentes
                      ' Same layout as Medida_sobre_dentes, except that TextBox6 takes W and the
                      ' shift comes out in TextBox4.
                      Digita({j.TextBox1, j.TextBox2, j.TextBox7, j.TextBox3, j.TextBox6, j.TextBox5}, m, "20", beta, z, w, k)
                      Licenciado(Sub() j.Button2.PerformClick())
                      ' The second case feeds back the W of the helical W case, so getting 0,2
                      ' back checks that the two windows invert each other.
                      Confere(esperado, j.TextBox4)
                  End Sub)
    End Sub

    ' inv 20° = tg 0,349066 − 0,349066 = 0,363970 − 0,349066 = 0,0149044.
    <Fact>
    Public Sub EvolventeANG_da_a_evolvente()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.EvolventeDeUmÂnguloToolStripMenuItem)
                      Dim j = Forms.EvolventeANG
                      j.ANGTextBox2.Text = "20"
                      j.Button2.PerformClick()
                      ' Compared to 12 places rather than through Confere, so the value is checked
                      ' much finer than casa decimals.
                      Assert.Equal(0.0149043838673364, CDbl(j.EvoTextBox1.Text), 12)
                  End Sub)
    End Sub

    ' Runs with the globals a Calcular of m 2, 20°, β 20°, z 30/20 leaves (d = m z/cos β, de = d + 2m,
    ' di = d − 2 · 1,167 m, db = d cos αt with αt 21,1728°), or β 0 if not helical; puts them back after.
    Private Shared Sub Com_engrenagem(helicoidal As Boolean, passos As Action)
        ' Snapshot of every global the helper overwrites, restored in Finally even when passos
        ' throws, so later tests see the program's own values.
        Dim antes = {Beta, Betarad, DP1, DE1, DI1, DB1, DP2, DE2, DI2, DB2}
        Try
            ' β 0 makes the gear straight; the helix window then hides its inputs, as the
            ' straight-teeth test checks.
            Beta = If(helicoidal, 20, 0)
            Betarad = Beta * Math.PI / 180
            ' d = m z / cos β with m 2 gives 60 for z 30 and 40 for z 20 at β 0; the tip adds 2m =
            ' 4 and the root takes 2 · 1,167 · 2 = 4,668.
            DP1 = 60 / Math.Cos(Betarad) : DE1 = DP1 + 4 : DI1 = DP1 - 4.668 : DB1 = 59.5404
            DP2 = 40 / Math.Cos(Betarad) : DE2 = DP2 + 4 : DI2 = DP2 - 4.668 : DB2 = 39.6936
            passos()
        Finally
            Beta = antes(0) : Betarad = antes(1) : DP1 = antes(2) : DE1 = antes(3) : DI1 = antes(4)
            DB1 = antes(5) : DP2 = antes(6) : DE2 = antes(7) : DI2 = antes(8) : DB2 = antes(9)
        End Try
    End Sub

    ' Lead = π d/tg β: π 63,850666/0,363970 = 551,1241. At 80: atan(π 80/551,1241) = 24,5142597° = 24°30'51",
    ' at DE1: atan(π 67,850666/551,1241) = 21,1450537°. Roda2: lead π 42,567111/0,363970 = 367,4161;
    ' at 50: 23,1479276° = 23°8'52", at DI2 (37,899111): 17,9552531°, with the 7 places asked for.
    <Fact>
    Public Sub Angulo_da_helice_em_um_diametro_qualquer()
        Na_janela(Sub() Com_engrenagem(True, Sub()
                          Abrir(Forms.Folha1.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem)
                          Dim j = Forms.Angulo_da_helice_em_um_diam_qualquer
                          ' One tuple per gear: its radio button, expected lead, the diameter
                          ' typed, the angle in decimal degrees and in degrees-minutes-seconds,
                          ' and the box showing the angle at a diameter known to that gear, DE1
                          ' for wheel 1 and DI2 for wheel 2.
                          For Each c In {(Roda:=j.RadioButton1, Passo:=551.1241, D:="80", Ang:="24,5142597", GMS:="24°30'51""", Caixa:=j.TextBox6, Conhecido:="21,1450537"),
                                         (Roda:=j.RadioButton2, Passo:=367.4161, D:="50", Ang:="23,1479276", GMS:="23°8'52""", Caixa:=j.TextBox4, Conhecido:="17,9552531")}
                              c.Roda.Checked = True
                              ' Choosing the gear alone fills the lead in TextBox3, before any
                              ' diameter is entered.
                              Confere(c.Passo, j.TextBox3)
                              j.TextBox1.Text = c.D
                              j.Button1.PerformClick()
                              ' Compared as text, since the window shows exactly the 7 places.
                              Assert.Equal(c.Ang, j.TextBox2.Text)
                              Assert.Equal(c.GMS, j.TextBox11.Text)
                              Assert.Equal(c.Conhecido, c.Caixa.Text)
                          Next
                      End Sub))
    End Sub

    ' Division: 12 · 1/30 = 0,4; first set 22/23 · 23/55 = 22/55 = 0,4.
    ' Differential: 4 sin 20°/(2 · 1) = 0,68404029; first set 22/27 · 68/81, z3/z4 off by 0,0000022.
    ' Division to a precision of 0,01, 3 results: 22/23 needs z3/z4 = 0,41818; 39/92, 38/92 and 38/91
    ' (off by 0,00059940), the last two found one after the other, each under its own header.
    <Fact>
    Public Sub Engrenagens_de_recambio_da_divisao_e_diferencial()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.EngrenagensDeRecâmbioToolStripMenuItem)
                      Dim j = Forms.Engrenagens_de_recambio
                      ' Module 2, helix 20°, teeth 30, ECaracc 1, division constant 12,
                      ' differential constant 4, one result, and change gears from 22 to 92 teeth.
                      Digita({j.Mrecc, j.Betarecc, j.Zrecc, j.ECaracc, j.Consdivc, j.Consdifc, j.Numresulc, j.Zminc, j.Zmaxc},
                             "2", "20", "30", "1", "12", "4", "1", "22", "92")
                      j.Button1.PerformClick()
                      ' Ratios are shown with 8 decimals, hence the exact text.
                      Assert.Equal("0,40000000", j.Reldivc.Text)
                      ' The first set found by the division search; Contains is used because the
                      ' box also holds headers and the error line.
                      Assert.Contains("z1 = 22 z2 = 23 z3 = 23 z4 = 55", j.TextBoxDIV1.Text)
                      j.Button2.PerformClick()
                      Assert.Equal("0,68404029", j.Reldifc.Text)
                      Assert.Contains("z1 = 22 z2 = 27 z3 = 68 z4 = 81" & vbNewLine & "Erro relação = 0,00000218", j.TextBoxdif2.Text)
                      ' A looser precision of 0,01 and three results: more sets qualify, so the
                      ' search goes on past the first.
                      Digita({j.precdivc, j.Numresulc}, "0,01", "3")
                      j.Button1.PerformClick()
                      ' EndsWith pins the last of the three sets and its error, each block ending
                      ' with a new line.
                      Assert.EndsWith("z1 = 22 z2 = 23 z3 = 38 z4 = 91" & vbNewLine & "Erro relação = 0,00059940" & vbNewLine, j.TextBoxDIV1.Text)
                      ' Splitting by the header text leaves one more piece than there are headers,
                      ' so minus one counts them: three.
                      Assert.Equal(3, Split(j.TextBoxDIV1.Text, "relação z1/z2").Length - 1)
                      Assert.Empty(Mensagens)
                      ' An empty box is refused by both searches.
                      j.ECaracc.Text = ""
                      j.Button1.PerformClick()
                      j.Button2.PerformClick()
                      Assert.Equal({"Valor inválido", "Valor inválido"}, Mensagens)
                  End Sub)
    End Sub

    ' k: 20 · 30/180 + 0,5 = 3,83 → 4, and 3. m = (W4 − W3)/(π cos α) = 5,904/(π 0,939693) = 1,99991;
    ' at 14,5°: 5,904/(π 0,968148) = 1,94113.
    <Fact>
    Public Sub ER_M_pelo_W_da_o_modulo()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem)
                      Dim j = Forms.ER_M_pelo_W
                      ' TextBox1 takes teeth 30 and TextBox2 pressure angle 20; Button3 picks the
                      ' two k values, 4 into TextBox3 and 3 into TextBox8.
                      j.TextBox1.Text = "30"
                      j.TextBox2.Text = "20"
                      j.Button3.PerformClick()
                      Assert.Equal("4", j.TextBox3.Text)
                      Assert.Equal("3", j.TextBox8.Text)
                      ' W over 4 and over 3 teeth; their difference, 5,904, is the π m cos α the
                      ' module is taken from.
                      j.TextBox6.Text = "21,668"
                      j.TextBox7.Text = "15,764"
                      Licenciado(Sub() j.Button1.PerformClick())
                      Confere(1.99991, j.TextBoxMC)
                      ' The table in TextBoxTT starts with the 14,5° line; the expected text goes
                      ' through FormatNumber with casa, so it matches whatever casa is.
                      Assert.StartsWith("Ângulo de pressão 14,5 | Módulo = " & FormatNumber(1.94113, casa, , , TriState.False), j.TextBoxTT.Text)
                  End Sub)
    End Sub

    ' De 67,851, Di 59,183: height 4,334; 4,334/2,167 = 2 and 4,334/2,25 = 1,92622.
    ' With β 20°: (59,183 + 2 · 1,167 · 2) cos 20°/30 = 63,851 · 0,939693/30 = 2,00001 and
    ' (59,183 + 2 · 1,25 · 1,92622) · 0,939693/30 = 2,00463.
    <Fact>
    Public Sub ER_M_pelos_Diametros_da_o_modulo()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem)
                      Dim j = Forms.ER_M_pelos_Diametros
                      ' Teeth 30, tip 67,851, root 59,183, helix 20.
                      Digita({j.TextBox1, j.TextBox2, j.TextBox3, j.TextBox4}, "30", "67,851", "59,183", "20")
                      Licenciado(Sub()
                                     ' Button1 fills TextBoxTT with the straight-teeth modules,
                                     ' and Button3 fills TextBox6 with the helical ones.
                                     j.Button1.PerformClick()
                                     j.Button3.PerformClick()
                                 End Sub)
                      ' Builds both lines exactly, including the different spacing after the two
                      ' labels, since the boxes are compared whole.
                      Dim f = Function(a As Double, b As Double) "Fator de 2.167*M | Módulo = " & FormatNumber(a, casa, , , TriState.False) & Environment.NewLine &
                                                                 "Fator de 2.250*M    | Módulo = " & FormatNumber(b, casa, , , TriState.False) & Environment.NewLine
                      Assert.Equal(f(2, 1.92622), j.TextBoxTT.Text)
                      Assert.Equal(f(2.00001, 2.00463), j.TextBox6.Text)
                  End Sub)
    End Sub

    ''' <summary>
    ''' Outside Licenciado, each licensed button shows Recusa and leaves its result box empty: one
    ''' press each for four windows and two for the diameters window, six in all.
    ''' </summary>
    <Fact>
    Public Sub DEMO_calcula_mas_recusa_mostrar_o_resultado()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.MedidaSobrePinosToolStripMenuItem)
                      ' Only the pin diameter is filled, yet the message is Recusa, not a
                      ' missing-field one.
                      Forms.Medida_sobre_pinos.dpinolocalc.Text = "3,5"
                      Forms.Medida_sobre_pinos.Button1.PerformClick()
                      Assert.Equal("", Forms.Medida_sobre_pinos.mmlocalc.Text)

                      Abrir(Forms.Folha1.MedidaSobreDentesToolStripMenuItem)
                      Forms.Medida_sobre_dentes.TextBox5.Text = "3"
                      Forms.Medida_sobre_dentes.Button2.PerformClick()
                      Assert.Equal("", Forms.Medida_sobre_dentes.TextBox6.Text)

                      Abrir(Forms.Folha1.FatorXDistânciaWToolStripMenuItem)
                      Forms.Fator_X_pela_Medida_sobre_Dentes.TextBox6.Text = "16"
                      Forms.Fator_X_pela_Medida_sobre_Dentes.TextBox5.Text = "3"
                      Forms.Fator_X_pela_Medida_sobre_Dentes.Button2.PerformClick()
                      Assert.Equal("", Forms.Fator_X_pela_Medida_sobre_Dentes.TextBox4.Text)

                      Abrir(Forms.Folha1.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem)
                      ' Pressed with no inputs typed, yet Recusa is the message, so this window
                      ' checks the licence before its empty-box checks.
                      Forms.ER_M_pelo_W.Button1.PerformClick()
                      Assert.Equal("", Forms.ER_M_pelo_W.TextBoxMC.Text)

                      Abrir(Forms.Folha1.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem)
                      Forms.ER_M_pelos_Diametros.Button1.PerformClick()
                      Forms.ER_M_pelos_Diametros.Button3.PerformClick()
                      Assert.Equal("", Forms.ER_M_pelos_Diametros.TextBoxTT.Text)
                      Assert.Equal({Recusa, Recusa, Recusa, Recusa, Recusa, Recusa}, Mensagens)
                  End Sub)
    End Sub

    ''' <summary>
    ''' Each window's own message for an empty or out-of-range input, collected in press order and
    ''' compared at the end.
    ''' </summary>
    <Fact>
    Public Sub Campo_vazio_ou_fora_da_faixa_da_a_mensagem_da_janela()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.MedidaSobrePinosToolStripMenuItem)
                      ' An empty pin diameter first, then a lone comma, which gives Valor inválido
                      ' instead.
                      Forms.Medida_sobre_pinos.Button1.PerformClick()
                      Forms.Medida_sobre_pinos.dpinolocalc.Text = ","
                      Forms.Medida_sobre_pinos.Button1.PerformClick()

                      Abrir(Forms.Folha1.NúmeroDeDentesAMedirToolStripMenuItem)
                      Forms.Dentes_a_medir.TextBox2.Text = ""
                      Forms.Dentes_a_medir.Button1.PerformClick()

                      Abrir(Forms.Folha1.MedidaSobreDentesToolStripMenuItem)
                      ' With nothing typed, W asks for the teeth to measure, and Fator X asks for
                      ' W first.
                      Forms.Medida_sobre_dentes.Button2.PerformClick()

                      Abrir(Forms.Folha1.FatorXDistânciaWToolStripMenuItem)
                      Forms.Fator_X_pela_Medida_sobre_Dentes.Button2.PerformClick()

                      Abrir(Forms.Folha1.EvolventeDeUmÂnguloToolStripMenuItem)
                      ' Pressed as loaded, then with 90: both give the range message, since 90 is
                      ' excluded, and no result is written.
                      Forms.EvolventeANG.Button2.PerformClick()
                      Forms.EvolventeANG.ANGTextBox2.Text = "90"
                      Forms.EvolventeANG.Button2.PerformClick()
                      Assert.Equal("", Forms.EvolventeANG.EvoTextBox1.Text)

                      Abrir(Forms.Folha1.CálculoDoMóduloPelaMedidaSobreDentesToolStripMenuItem)
                      Dim w = Forms.ER_M_pelo_W
                      ' Button3 with nothing typed asks for the teeth.
                      w.Button3.PerformClick()
                      Digita({w.TextBox1, w.TextBox2, w.TextBox3, w.TextBox8}, "30", "20", "4", "3")
                      Licenciado(Sub()
                                     ' Inside Licenciado, so the input checks speak: first there
                                     ' are no W values, then W over 3 is typed larger than W over
                                     ' 4.
                                     w.Button1.PerformClick()
                                     Digita({w.TextBox6, w.TextBox7}, "15,764", "21,668")
                                     w.Button1.PerformClick()
                                 End Sub)
                      Assert.Equal("", w.TextBoxMC.Text)

                      Abrir(Forms.Folha1.CálculoDoMóduloPelosDiâmetrosToolStripMenuItem)
                      Dim d = Forms.ER_M_pelos_Diametros
                      Licenciado(Sub()
                                     ' Button1 with nothing typed asks for the teeth; Button3 with
                                     ' teeth and diameters but no helix asks for the helix angle.
                                     d.Button1.PerformClick()
                                     Digita({d.TextBox1, d.TextBox2, d.TextBox3}, "30", "67,851", "59,183")
                                     d.Button3.PerformClick()
                                 End Sub)
                      Assert.Equal("", d.TextBox6.Text)

                      Assert.Equal({"Diâmetro do pino está faltando.", "Valor inválido", "Ângulo de pressão faltando.", "Dentes a medir está faltando.",
                                    "Medida sobre dentes está faltando.",
                                    "Valor da evolvente deve ser maior que 0 e menor de 90", "Valor da evolvente deve ser maior que 0 e menor de 90",
                                    "Número de dentes faltando.", "Medidas sobre 4 dentes faltando",
                                    "Medida sobre dentes 2 não pode ser maior que a 1",
                                    "Número de Dentes faltando", "Ângulo de Hélice faltando"}, Mensagens)
                  End Sub)
    End Sub

    ' Straight teeth (β 0): the helix window hides its inputs and says so; with a helix, an empty
    ' diameter has its message.
    <Fact>
    Public Sub Angulo_da_helice_dentes_retos_e_diametro_vazio()
        Na_janela(Sub()
                      Com_engrenagem(False, Sub()
                          Abrir(Forms.Folha1.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem)
                          ' With β 0 the window shows Label6 and hides Button1, so nothing can be
                          ' calculated.
                          Assert.True(Forms.Angulo_da_helice_em_um_diam_qualquer.Label6.Visible)
                          Assert.False(Forms.Angulo_da_helice_em_um_diam_qualquer.Button1.Visible)
                      End Sub)
                      Com_engrenagem(True, Sub()
                          Abrir(Forms.Folha1.ÂnguloDeHéliceEmUmDiâmetroQualquerToolStripMenuItem)
                          Dim j = Forms.Angulo_da_helice_em_um_diam_qualquer
                          Assert.False(j.Label6.Visible)
                          j.RadioButton1.Checked = True
                          ' Gear 1 chosen and diameter emptied: the only message is the
                          ' missing-diameter one.
                          j.TextBox1.Text = ""
                          j.Button1.PerformClick()
                          Assert.Equal({"Falta entrar o valor do diâmetro."}, Mensagens)
                      End Sub)
                  End Sub)
    End Sub

    ' Differential with β 0: its message, and no gear set since the ratio is 0.
    <Fact>
    Public Sub Engrenagens_de_recambio_sem_helice_nao_tem_diferencial()
        Na_janela(Sub()
                      Abrir(Forms.Folha1.EngrenagensDeRecâmbioToolStripMenuItem)
                      Dim j = Forms.Engrenagens_de_recambio
                      ' Helix 0 with gear limits 22 to 30; no other inputs are typed.
                      Digita({j.Mrecc, j.Betarecc, j.Zminc, j.Zmaxc}, "2", "0", "22", "30")
                      j.Button2.PerformClick()
                      ' The differential refuses with its message but still writes a ratio of 0
                      ' and no gear set.
                      Assert.Equal({"Ângulo de hélice = 0. Não existe montagem diferencial"}, Mensagens)
                      Assert.Equal("0,00000000", j.Reldifc.Text)
                      Assert.Equal("", j.TextBoxdif2.Text)
                  End Sub)
    End Sub
End Class
