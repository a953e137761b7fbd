Public Class Inicio_Tests
    <Fact>
    Public Sub Programa_abre_Folha1_com_a_licenca_DEMO()
        Na_janela(Sub()
                      Dim casa = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                      Assert.Same(Forms.Folha1, System.Windows.Forms.Application.OpenForms.OfType(Of Folha1)().Single())
                      Assert.Equal("DEMO", serial)
                      Assert.Equal(casa & "\roda\", caminho)
                      Assert.EndsWith(".rdt", Forms.Folha1.Text)
                      ' Until a first calculation (other tests may have run one) the factors are the preferences.
                      If primecalc = 0 Then Assert.Equal(Forms.Preferencias.TextBox1.Text, Forms.Folha1.AD1c.Text)
                  End Sub)
    End Sub
End Class
