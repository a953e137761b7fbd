''' <summary>
''' Handles the form's Load and FormClosed events; both handlers have empty bodies and change
''' nothing.
''' </summary>
Public Class Ajuda_caracol

    Private Sub Ajuda_caracol_FormClosed(sender As Object, e As FormClosedEventArgs) _
        Handles MyBase.FormClosed

    End Sub

    Private Sub Ajuda_caracol_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
