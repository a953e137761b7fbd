''' <summary>
''' Checks that starting the program in the test window opens a single Folha1 under the DEMO
''' licence, with caminho in the user's Personal folder under roda.
''' </summary>
Public Class Inicio_Tests
    <Fact>
    Public Sub Programa_abre_Folha1_com_a_licenca_DEMO()
        Na_janela(Sub()
                      Dim casa = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                      Assert.Same(Forms.Folha1, System.Windows.Forms.Application.OpenForms.OfType(Of Folha1)().Single())
                      Assert.Equal("DEMO", serial)
                      Assert.Equal(casa & "\roda\", caminho)
                      ' The opening title must be caminho followed by roda_, digits or
                      ' underscores, and .rdt.
                      Assert.Matches("^" & Text.RegularExpressions.Regex.Escape(caminho) & "roda_[0-9_]+\.rdt$", Titulo_ao_abrir)
                      ' No rodav2.ini yet: Le_preferencia_1 leaves the Preferencias defaults, which Load copies.
                      Assert.Equal("1", AD1_ao_abrir)
                  End Sub)
    End Sub
End Class
