''' <summary>
''' The main window Folha1: calculating a pair (Calcular), adjusting and
''' recalculating (Ajustar dados, Recalcular com ajustes) and the contact ratio with or without
''' tip chamfer (Sem chanfro), through Folha1's own handlers as a user drives them.
''' </summary>
Public Class Folha1_calculo_Tests

    ''' <summary>
    ''' Types a spur pair into Folha1 as a user would (module 2, pressure angle 20°, the preference
    ''' factors: addendum 1, dedendum 1,167, root radius 0,2, 3 decimals) and presses Calcular.
    ''' The internal pair is chosen with the Externa/Interna button, which swaps the factors of gear 1.
    ''' </summary>
    Friend Shared Sub Calcula_par(z1 As String, z2 As String, Optional interna As Boolean = False,
                                  Optional x1 As String = "0", Optional x2 As String = "0")
        With Forms.Folha1
            If Internayes = 2 Then .ButtonR1EI.PerformClick()
            .Roda2sim.Checked = True
            Digita(.MNc, "2,000")
            Digita(.AD1c, "1") : Digita(.AD2c, "1") : Digita(.FPDc, "1,167") : Digita(.FPD2c, "1,167")
            Digita(.FE1c, "0") : Digita(.FE2c, "0") : Digita(.FRPc, "0,2")
            If interna Then .ButtonR1EI.PerformClick()
            Digita(.Z1c, z1) : Digita(.Z2c, z2)
            Digita(.Alfac, "20") : Digita(.Betac, "0") : Digita(.X1c, x1) : Digita(.X2c, x2)
            Digita(.casac, "3") : Digita(.CompEngc, "20") : Digita(.DivFc, "15")
            .Calcular.PerformClick()
        End With
    End Sub

    ''' <summary>Replaces a box's text, as selecting it all and typing does.</summary>
    Friend Shared Sub Digita(caixa As TextBox, texto As String)
        caixa.Text = ""
        caixa.Text = texto
    End Sub

    ' Worked by hand (m = 2, z = 30 and 20, α = 20°, x = 0, addendum 1, dedendum 1,167):
    '   reference d = m·z = 60 and 40; tip da = d + 2·m = 64 and 44; root df = d - 2·1,167·m = 55,332
    '   and 35,332; base db = d·cos 20° = 56,382 and 37,588; centre distance a = (60 + 40)/2 = 50.
    '   Span over k = round(20·z/180 + 0,5) = 4 and 3 teeth, inv 20° = 0,0149044:
    '   W = m·cos α·((k - 0,5)·π + z·inv α) = 1,879385·(3,5π + 0,447131) = 21,505 and
    '   1,879385·(2,5π + 0,298087) = 15,321.
    '   Over pins of the program's dp = 3,4113 and 3,4489 (z even): inv αM = inv α + dp/(m·z·cos α)
    '   - π/(2·z) = 0,023049 -> αM = 23,00°, M = db/cos αM + dp = 64,662; for gear 2 M = 44,756.
    <Fact>
    Public Sub Calcular_par_externo_da_as_medidas_do_livro()
        Na_janela(Sub()
                      Calcula_par("30", "20")
                      With Forms.Folha1
                          Assert.Empty(Mensagens)
                          Assert.Equal({"60,000", "40,000", "64,000", "44,000", "55,332", "35,332", "56,382", "37,588", "50,000"},
                                       { .DP1c.Text, .DP2c.Text, .DE1c.Text, .DE2c.Text, .DI1c.Text, .DI2c.Text, .DB1c.Text, .DB2c.Text, .ECc.Text})
                          Assert.Equal({"4", "21,505", "3", "15,321"}, { .NZ1c.Text, .W1c.Text, .NZ2c.Text, .W2c.Text})
                          Assert.Equal({"3,411", "64,662", "3,449", "44,756"}, { .Dpino1c.Text, .MM1c.Text, .Dpino2c.Text, .MM2c.Text})
                          For Each caixa In { .DE1c, .DE2c, .DP1c, .DP2c, .DI1c, .DI2c, .SSo1c, .SSo2c, .SSe1c, .SSe2c,
                                              .DB1c, .DB2c, .RP1c, .RP2c, .Dpino1c, .Dpino2c, .MM1c, .MM2c, .W1c, .W2c,
                                              .NZ1c, .NZ2c, .DPdeslo1c, .DPdeslo2c, .Diainich1c, .Diainich2c, .chang1c,
                                              .chang2c, .apfc, .passoc, .MFc, .passofc, .Grecobrc}
                              Assert.True(IsNumeric(caixa.Text), caixa.Name & " = '" & caixa.Text & "'")
                              Assert.Equal(Color.Blue, caixa.ForeColor)
                          Next
                          Assert.True(.Ajustar.Visible)
                      End With
                  End Sub)
    End Sub

    ' Internal gear 1 (z = 60) with external gear 2 (z = 20): the Interna button swaps the factors,
    ' so the "outside" diameter is the internal wheel's root d + 2·1,167·m = 124,668 and the
    ' "inside" one its tip d - 2·m = 116; centre distance (120 - 40)/2 = 40. Between pins of the
    ' program's dp = 3,3762: space width e = π·m/2, inv αM = e/d + inv α - dp/db = 0,011144
    ' -> αM = 18,21°, M = db/cos αM - dp = 115,329.
    ' Helical, z = 71/24, β = 15°: d = 147,009, αt = 20,647°, db = 137,567, base helix 14,076°;
    ' inv αM = e/(m·z) + inv αt - dp/(cos βb·db) with dp = 3,3681 -> M = cos(90°/71)·db/cos αM - dp = 142,350.
    ' Then module 3, z = 60/21, β = 0: the factors reset from the preferences stay swapped for the
    ' internal gear: 180 + 2·1,167·3 = 187,002 and 180 - 2·3 = 174; centre distance (180 - 63)/2 = 58,5.
    <Fact>
    Public Sub Calcular_par_interno()
        Na_janela(Sub()
                      Calcula_par("60", "20", interna:=True)
                      With Forms.Folha1
                          Assert.Equal("Interna", .ButtonR1EI.Text)
                          Assert.EndsWith("Interna x Externa", .titulo.Text)
                          Assert.Equal({"124,668", "120,000", "116,000", "112,763", "3,376", "115,329", "40,000"},
                                       { .DE1c.Text, .DP1c.Text, .DI1c.Text, .DB1c.Text, .Dpino1c.Text, .MM1c.Text, .ECc.Text})
                          Assert.False(.W1c.Visible)
                          Assert.False(.NZ1c.Visible)
                          Assert.Equal("44,000", .DE2c.Text)
                          Digita(.Z1c, "71") : Digita(.Z2c, "24") : Digita(.Betac, "15")
                          .Calcular.PerformClick()
                          Assert.Equal({"3,368", "142,350"}, { .Dpino1c.Text, .MM1c.Text})
                          Digita(.MNc, "3") : Digita(.Z1c, "60") : Digita(.Z2c, "21") : Digita(.Betac, "0")
                          .Calcular.PerformClick()
                          Assert.Equal({"187,002", "174,000", "58,500"}, { .DE1c.Text, .DI1c.Text, .ECc.Text})
                      End With
                  End Sub)
    End Sub

    <Theory>
    <InlineData(False, "AD1c", "0,01", "Valor Fator adendum roda1 deve estar entre 0.05 e 2")>
    <InlineData(False, "AD2c", "2,5", "Valor Fator adendum roda2 deve estar entre 0.05 e 2")>
    <InlineData(False, "FPDc", "0,1", "Valor Fator dedendum deve estar entre 0.2 e 2")>
    <InlineData(False, "FPD2c", "3", "Valor Fator dedendum deve estar entre 0.2 e 2")>
    <InlineData(False, "FRPc", "0,6", "Valor Fator do raio do pé do dente deve estar entre 0.1 e 0.3")>
    <InlineData(False, "Z1c", "2", "Número de dentes da roda 1 não pode ser menor que 3")>
    <InlineData(False, "Z2c", "2", "Número de dentes da roda 2 não pode ser menor que 3")>
    <InlineData(True, "Z1c", "20", "O número de dentes da engrenagem Interna deve ser maior que o número de dentes da engrenagem externa. ")>
    Public Sub Calcular_recusa_entrada_fora_da_faixa(interna As Boolean, campo As String, valor As String, mensagem As String)
        Na_janela(Sub()
                      Calcula_par("30", "20", interna)
                      With Forms.Folha1
                          Digita(CType(.Controls.Find(campo, True).Single(), TextBox), valor)
                          .Calcular.PerformClick()
                          Assert.Equal({mensagem}, Mensagens)
                          ' Refused before recalculating: the button stays offered.
                          Assert.True(.Calcular.Visible)
                      End With
                  End Sub)
    End Sub

    <Fact>
    Public Sub Roda2_desligada_esconde_a_roda_2()
        Na_janela(Sub()
                      Calcula_par("30", "20")
                      With Forms.Folha1
                          Try
                              .Roda2sim.Checked = False
                              For Each caixa In { .Z2c, .X2c, .ECc, .DE2c, .DI2c, .MM2c, .W2c}
                                  Assert.False(caixa.Visible, caixa.Name)
                              Next
                              Assert.False(Forms.Preview.CheckBox2.Checked)
                              ' Gear 1 is still calculated (tip of z = 31: 62 + 4) and gear 2 stays hidden.
                              Digita(.Z1c, "31")
                              .Calcular.PerformClick()
                              Assert.Equal("66,000", .DE1c.Text)
                              Assert.False(.DE2c.Visible)
                          Finally
                              .Roda2sim.Checked = True
                          End Try
                          Assert.True(.DE2c.Visible)
                          Assert.True(.ECc.Visible)
                      End With
                  End Sub)
    End Sub

    <Fact>
    Public Sub Correcao_X_recusada_na_licenca_DEMO()
        Na_janela(Sub()
                      With Forms.Folha1
                          .CheckBox3.Checked = Not .CheckBox3.Checked
                          Assert.Equal({"Você precisa comprar a licença para usar essa função"}, Mensagens)
                          Assert.False(.X1c.Enabled)
                          Assert.False(.X2c.Enabled)
                      End With
                  End Sub)
    End Sub

    ' Behind the licence check, with x1 = 0,5 and x2 = 0,2 (by hand): shifted reference
    ' d + 2·x·m = 62 and 40,8; tip 66 and 44,8; root 57,332 and 36,132;
    ' inv αw = inv α + 2·tan α·(x1 + x2)/(z1 + z2) = 0,025095 -> αw = 23,631°,
    ' a = 50·cos 20°/cos αw = 51,285; W1 = 21,505 + 2·0,5·2·sin 20° = 22,189, W2 = 15,321 + 0,274 = 15,594.
    <Fact>
    Public Sub Correcao_X_com_licenca_desloca_os_perfis()
        Na_janela(Sub()
                      With Forms.Folha1
                          Try
                              serial = "PROVA" ' as a valid licence would have left it
                              .CheckBox3.Checked = False
                              .CheckBox3.Checked = True
                              Assert.True(.X1c.Enabled)
                              serial = "DEMO"
                              Calcula_par("30", "20", x1:="0,5", x2:="0,2")
                              Assert.Equal({"62,000", "40,800", "66,000", "44,800", "57,332", "36,132", "51,285"},
                                           { .DPdeslo1c.Text, .DPdeslo2c.Text, .DE1c.Text, .DE2c.Text, .DI1c.Text, .DI2c.Text, .ECc.Text})
                              Assert.Equal({"22,189", "15,594"}, { .W1c.Text, .W2c.Text})
                          Finally
                              serial = "PROVA"
                              .CheckBox3.Checked = False
                              serial = "DEMO"
                          End Try
                          Assert.Equal("0", .X1c.Text)
                      End With
                  End Sub)
    End Sub

    ' Ajustar dados opens the diameters: DE1 = 64,5 gives addendum (64,5 - 60)/2/2 = 1,125 and
    ' DI1 = 55 dedendum (60 - 55)/2/2 = 1,25. Recalcular com ajustes after pin 3,5 and 5 teeth:
    ' inv αM = inv α + 3,5/(2·30·cos α) - π/60 -> M1 = db/cos αM + 3,5 = 64,975;
    ' W1 = 1,879385·(4,5π + 0,447131) = 27,410.
    <Fact>
    Public Sub Ajustar_dados_e_recalcular_com_ajustes()
        Na_janela(Sub()
                      Calcula_par("30", "20")
                      With Forms.Folha1
                          .Ajustar.PerformClick()
                          Assert.False(.DE1c.ReadOnly)
                          .DE1c.Text = ""
                          .DE1c.Text = "64,5"
                          Assert.Equal("1,125", .AD1c.Text)
                          .DI1c.Text = "55"
                          Assert.Equal("1,250", .FPDc.Text)
                          .Calcular.PerformClick()
                          Assert.Equal({"64,500", "55,000"}, { .DE1c.Text, .DI1c.Text})
                          .Ajustar.PerformClick()
                          .Dpino1c.Text = "3,5"
                          .NZ1c.Text = "5"
                          Assert.True(.Recalcular.Visible)
                          .Recalcular.PerformClick()
                          Assert.Equal({"64,975", "27,410", "44,756", "15,321"}, { .MM1c.Text, .W1c.Text, .MM2c.Text, .W2c.Text})
                          Assert.Equal(Color.Blue, .MM1c.ForeColor)
                          Assert.Equal(Color.Blue, .W1c.ForeColor)
                          Assert.False(.Recalcular.Visible)
                      End With
                  End Sub)
    End Sub

    ' A module typed as 2,5 resets the factors to the preferences; the addendum typed after it, 1,1,
    ' stays when Calcular rounds the module's text to 2,500: da1 = 2,5·30 + 2·1,1·2,5 = 80,5.
    <Fact>
    Public Sub Calcular_guarda_o_fator_digitado_depois_do_modulo()
        Na_janela(Sub()
                      Calcula_par("30", "20")
                      With Forms.Folha1
                          Digita(.MNc, "2,5")
                          Digita(.AD1c, "1,1")
                          .Calcular.PerformClick()
                          Assert.Equal({"2,500", "80,500"}, { .MNc.Text, .DE1c.Text})
                      End With
                  End Sub)
    End Sub

    ' Contact ratio εα = (√(ra1² - rb1²) + √(ra2² - rb2²) - a·sin αw)/(π·m·cos α), π·m·cos α = 5,9043:
    '   Sem chanfro, tip circles 32 and 22: (15,142 + 11,436 - 17,101)/5,9043 = 1,605;
    '   with the tip chamfer contact ends at its starts 63,865 and 43,825: (14,999 + 11,267 - 17,101)/5,9043 = 1,552;
    '   internal pair z 60/20, tip of the internal wheel 116, a = 40:
    '   (11,436 - 13,606 + 40·sin 20°)/5,9043 = (11,436 - 13,606 + 13,681)/5,9043 = 1,950.
    <Fact>
    Public Sub Grau_de_recobrimento_com_e_sem_chanfro()
        Na_janela(Sub()
                      With Forms.Folha1
                          .RecobrSch.Checked = False
                          Calcula_par("30", "20")
                          Assert.Equal("1,552", .Grecobrc.Text)
                          Try
                              .RecobrSch.Checked = True
                              Assert.Equal("1,605", .Grecobrc.Text)
                              Calcula_par("60", "20", interna:=True)
                              Assert.Equal("1,950", .Grecobrc.Text)
                          Finally
                              .RecobrSch.Checked = False
                          End Try
                      End With
                  End Sub)
    End Sub
End Class
