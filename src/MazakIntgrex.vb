''' <summary>
''' Shows a not-available message and generates no program.
''' </summary>
Module MazakIntgrex
    Public Sub Mazak_integrex()

        MsgBox("nao disponível")

    End Sub
End Module
