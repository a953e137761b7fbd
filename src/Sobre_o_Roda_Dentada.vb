''' <summary>
''' About window: the program's name and version from the assembly (My.Application.Info) and the
''' licence holder read from the licence file at start (cliente).
''' </summary>
Public Class Sobre_o_Roda_Dentada

    Private Sub Sobre_o_Roda_Dentada_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Me.Text = "Sobre o " & My.Application.Info.Title
        Label1.Text = My.Application.Info.Title
        Label2.Text = String.Format("Versão {0}", My.Application.Info.Version.ToString)
        Label3.Text = "Licenciado para : " & cliente
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
