''' <summary>
''' Adds no members to Invo, whose controls muda_Roda1ouRoda2 reads and writes.
''' </summary>
Public Class Invo

End Class
