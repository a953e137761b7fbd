''' <summary>
''' Class whose Load event handler is empty, so loading runs no code.
''' </summary>
Public Class legenda

    Private Sub legenda_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
