''' <summary>
''' Shows, read only, the terms of use from Contrato_de_uso.txt in the help folder where the
''' program also keeps its manual (caminhoajuda, see AjudaToolStripMenuItem1_Click).
''' </summary>
Public Class Contrato_de_uso

    Private Sub Contrato_de_uso_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
        Label1.ForeColor = Textocolor
        Dim arquivo As String = caminhoajuda & "Contrato_de_uso.txt"
        If System.IO.File.Exists(arquivo) Then
            contratoloc.Text = System.IO.File.ReadAllText(arquivo)
            contratoloc.SelectionStart = 0
        Else
            MsgBox("Arquivo do contrato de uso não encontrado: " & arquivo)
        End If
    End Sub
End Class
