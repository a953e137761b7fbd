''' <summary>
''' The calculator windows of Folha1's Ferramentas menu: Angulo_da_evolvente, Passo_da_helice,
''' Numero_minimo_de_dentes, Fator_X_pela_espessura_circular, X_pela_EC, Relacao_trans_1 and
''' Dentes_pela_relacao_1. Each is opened through its menu item, its inputs typed and Atualizar
''' pressed; the figures were worked out by hand. Results are read with casa = 3 (Folha1's default).
''' </summary>
Public Class Janelas_ferramentas1_Tests

    ''' <summary>Clicks the menu item, types the inputs ("TextBox1=2;TextBox3=") and presses Atualizar.</summary>
    Private Shared Function Calcula(item As ToolStripItem, janela As String, entradas As String) As Form
        ' casa is set on every call, so the three-decimal strings the tests expect do not depend
        ' on a value an earlier test left behind.
        casa = 3
        ' The menu click opens the window. OpenForms is indexed by the form's Name, so janela must
        ' match it exactly; otherwise j is Nothing, the next line throws, and Na_janela rethrows
        ' that as the test failure.
        item.PerformClick()
        Dim j = System.Windows.Forms.Application.OpenForms(janela)
        ' Each pair is split at "=", so "TextBox3=" gives {"TextBox3", ""} and clears that box.
        ' Only the first "=" separates name from value, and j.Controls finds only boxes placed
        ' directly on the form.
        For Each entrada In entradas.Split(";"c)
            j.Controls(entrada.Split("="c)(0)).Text = entrada.Split("="c)(1)
        Next
        ' Button1 is the window's Atualizar. The form is returned still open, so the caller can
        ' read the result boxes and then close it.
        CType(j.Controls("Button1"), Button).PerformClick()
        Return j
    End Function

    <Fact>
    Public Sub Angulo_da_evolvente_0_053751_da_30_graus()
        ' Na_janela empties Mensagens before running these steps on the program's UI thread, so
        ' any message counted here came from this test.
        Na_janela(Sub()
                      ' tan 30° = 0.577350, 30° = 0.523599 rad: involute 0.053751.
                      Dim j = Calcula(Forms.Folha1.ÂnguloPelaEvolventeToolStripMenuItem, "Angulo_da_evolvente", "TextBox1=0,053751")
                      ' The result is compared as text, so the check covers both the
                      ' inverse-involute solve and its three-place, comma-decimal formatting.
                      Assert.Equal("30,000", j.Controls("TextBox2").Text)
                      ' Blue is the colour of a freshly computed result. The theory below relies
                      ' on failed inputs leaving no box blue.
                      Assert.Equal(Color.Blue, j.Controls("TextBox2").ForeColor)
                      ' Closing disposes the window, so the next menu click builds a new one and
                      ' its Load runs again.
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Passo_da_helice_Mn2_Z20_Beta15()
        Na_janela(Sub()
                      ' pi * 2 * 20 = 125.664; sin 15° = 0.258819; 125.664 / 0.258819 = 485.527.
                      Dim j = Calcula(Forms.Folha1.PassoDaHéliceToolStripMenuItem, "Passo_da_helice", "TextBox1=2;TextBox2=20;TextBox3=15")
                      Assert.Equal("485,527", j.Controls("TextBox4").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox4").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Numero_minimo_de_dentes_20_graus_dentes_retos()
        Na_janela(Sub()
                      ' sin 20° = 0.342020, squared 0.116978; 2 / 0.116978 = 17.097, so 18 teeth.
                      Dim j = Calcula(Forms.Folha1.NúmeroMínimoDeDentesToolStripMenuItem, "Numero_minimo_de_dentes", "TextBox1=20;TextBox2=0")
                      ' TextBox3 keeps the fractional minimum and TextBox4 the whole tooth count
                      ' taken up from it (17,097 to 18). Only the whole count's colour is checked.
                      Assert.Equal("17,097", j.Controls("TextBox3").Text)
                      Assert.Equal("18", j.Controls("TextBox4").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox4").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Fator_X_pela_espessura_circular_3_5_com_Mn2()
        Na_janela(Sub()
                      ' (3.5 - 2 * pi / 2) / (2 * 2 * tan 20°) = 0.358407 / 1.455880 = 0.246.
                      Dim j = Calcula(Forms.Folha1.FatorXEspessraCircularToolStripMenuItem, "Fator_X_pela_espessura_circular", "TextBox1=2;TextBox2=20;TextBox3=3,5")
                      Assert.Equal("0,246", j.Controls("TextBox4").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox4").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub X_pela_EC_entre_centros_51_para_30_e_20_dentes()
        Na_janela(Sub()
                      ' a = 2 * 50 / 2 = 50; cos awt = 50 / 51 * cos 20° = 0.921268, awt = 22.888°;
                      ' inv awt 0.022699 - inv 20° 0.014904 = 0.007794; 50 * 0.007794 / (2 * 0.363970) = 0.535.
                      Dim j = Calcula(Forms.Folha1.FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem, "X_pela_EC", "TextBox1=2;TextBox2=30;TextBox3=20;TextBox4=20;TextBox5=0;TextBox6=51")
                      ' 51 is above the standard 50, so the working angle grows past 20° and X
                      ' comes out positive. The theory's 40 lies below the bound 50 × cos 20° =
                      ' 46,985 quoted in its message.
                      Assert.Equal("0,535", j.Controls("TextBox7").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox7").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Relacao_de_transmissao_17_e_40_dentes()
        Na_janela(Sub()
                      ' 40 / 17 = 2.353.
                      Dim j = Calcula(Forms.Folha1.ToolStripMenuItem5, "Relacao_trans_1", "TextBox1=17;TextBox2=40")
                      ' The ratio is the second count over the first (40 / 17), not the reverse.
                      Assert.Equal("2,353", j.Controls("TextBox3").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox3").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Dentes_pela_relacao_3_14159_de_17_a_120_dentes()
        Na_janela(Sub()
                      ' 355 / 113 = 3.1415929 is nearer than 333 / 106 = 3.1415094 or 66 / 21 = 3.1428571.
                      Dim j = Calcula(Forms.Folha1.NúmeroDeDentesPelaRelaçãoToolStripMenuItem, "Dentes_pela_relacao_1", "TextBox1=3,14159;TextBox2=17;TextBox3=120")
                      ' The pair found goes to TextBox4 and TextBox5. TextBox6 shows that pair's
                      ' own ratio rounded (3,1415929 to 3,142), not the 3,14159 that was asked
                      ' for.
                      Assert.Equal("113", j.Controls("TextBox4").Text)
                      Assert.Equal("355", j.Controls("TextBox5").Text)
                      Assert.Equal("3,142", j.Controls("TextBox6").Text)
                      Assert.Equal(Color.Blue, j.Controls("TextBox6").ForeColor)
                      j.Close()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Each case either blanks one input, leaving the rest as Load filled them, or fills every
    ''' input with one out of range. For example, thickness 7 reaches the pitch 2π = 6,283, and
    ''' ratio 0,1 with at most 100 teeth leaves at most 10 on wheel 2, under the 17 minimum.
    ''' </summary>
    <Theory>
    <InlineData("ÂnguloPelaEvolventeToolStripMenuItem", "Angulo_da_evolvente", "TextBox1=", "Valor da evolvente está faltando.")>
    <InlineData("ÂnguloPelaEvolventeToolStripMenuItem", "Angulo_da_evolvente", "TextBox1=1", "Valor da evolvente deve ser maior que 0 e no máximo 0,684853 (evolvente de 60°)")>
    <InlineData("PassoDaHéliceToolStripMenuItem", "Passo_da_helice", "TextBox2=", "Número de dentes está faltando.")>
    <InlineData("PassoDaHéliceToolStripMenuItem", "Passo_da_helice", "TextBox1=2;TextBox2=20;TextBox3=0", "Ângulo de hélice igual a 0: engrenagem de dentes retos não tem passo de hélice.")>
    <InlineData("NúmeroMínimoDeDentesToolStripMenuItem", "Numero_minimo_de_dentes", "TextBox1=", "Ângulo de pressão está faltando.")>
    <InlineData("NúmeroMínimoDeDentesToolStripMenuItem", "Numero_minimo_de_dentes", "TextBox1=90;TextBox2=0", "Ângulo de pressão deve ser maior que 0 e menor que 90")>
    <InlineData("FatorXEspessraCircularToolStripMenuItem", "Fator_X_pela_espessura_circular", "TextBox3=", "Espessura circular está faltando.")>
    <InlineData("FatorXEspessraCircularToolStripMenuItem", "Fator_X_pela_espessura_circular", "TextBox1=2;TextBox2=20;TextBox3=7", "Espessura circular deve ser maior que 0 e menor que o passo (Módulo x pi)")>
    <InlineData("FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem", "X_pela_EC", "TextBox6=", "Entre centros real está faltando.")>
    <InlineData("FatorXAtravésDaMedidaEntreCentrosRealToolStripMenuItem", "X_pela_EC", "TextBox1=2;TextBox2=30;TextBox3=20;TextBox4=20;TextBox5=0;TextBox6=40", "Entre centros real deve ser maior que 46,985")>
    <InlineData("ToolStripMenuItem5", "Relacao_trans_1", "TextBox1=", "Número de dentes da roda 1 está faltando.")>
    <InlineData("ToolStripMenuItem5", "Relacao_trans_1", "TextBox1=0;TextBox2=40", "Número de dentes deve ser maior que 0")>
    <InlineData("NúmeroDeDentesPelaRelaçãoToolStripMenuItem", "Dentes_pela_relacao_1", "TextBox1=", "Relação de transmissão está faltando.")>
    <InlineData("NúmeroDeDentesPelaRelaçãoToolStripMenuItem", "Dentes_pela_relacao_1", "TextBox1=0,1;TextBox2=17;TextBox3=100", "Nenhum par encontrado: a roda 2 ficaria com menos de 17 dentes. Aumente o número máximo de dentes.")>
    Public Sub Campo_vazio_ou_fora_da_faixa_da_mensagem_sem_calcular(item As String, janela As String, entradas As String, mensagem As String)
        Na_janela(Sub()
                      ' The item is looked up by Name among the Ferramentas menu's DropDownItems,
                      ' so each InlineData item must sit directly in that menu.
                      Dim j = Calcula(Forms.Folha1.FerramentasToolStripMenuItem.DropDownItems(item), janela, entradas)
                      ' A one-element array demands exactly one message box, so a window that
                      ' raised a second box after the first fails here.
                      Assert.Equal({mensagem}, Mensagens)
                      ' Every result box keeps the red that Load's filling of the inputs gave it.
                      Assert.DoesNotContain(j.Controls.OfType(Of TextBox)(), Function(c) c.ForeColor = Color.Blue)
                      j.Close()
                  End Sub)
    End Sub
End Class
