''' <summary>
''' Saves the current inputs from Folha1 to the text file at caminho &amp; nomearq, one value per
''' line, in a fixed order that Ler_arquivo reads back by position. Thirty value lines are followed
''' by 44 filler lines. On success the shared flag salvofinal is set to 1.
''' </summary>
Module Grava_arquivo
    Sub Gravar_arquivo()
        ' File.CreateText creates the file or overwrites an existing one, so each save replaces
        ' the previous contents. The Using block closes the writer even if a write throws.
        Using outputFile As System.IO.StreamWriter =
        System.IO.File.CreateText(caminho & nomearq)

            ' Position matters: each line must stay at the same index as its ReadLine in
            ' Ler_arquivo, so add or reorder fields in both places together.
            outputFile.WriteLine(Folha1.MNc.Text)
            outputFile.WriteLine(Folha1.Z1c.Text)
            outputFile.WriteLine(Folha1.Z2c.Text)
            outputFile.WriteLine(Folha1.Alfac.Text)
            outputFile.WriteLine(Folha1.Betac.Text)
            outputFile.WriteLine(Folha1.ECc.Text)
            outputFile.WriteLine(Folha1.X1c.Text)
            outputFile.WriteLine(Folha1.X2c.Text)
            outputFile.WriteLine(Folha1.FPDc.Text)
            outputFile.WriteLine(Folha1.FE1c.Text)
            outputFile.WriteLine(Folha1.FE2c.Text)
            outputFile.WriteLine(Folha1.AD1c.Text)
            outputFile.WriteLine(Folha1.AD2c.Text)
            outputFile.WriteLine(Folha1.FRPc.Text)
            outputFile.WriteLine(Folha1.casac.Text)
            outputFile.WriteLine(Folha1.DE1c.Text)
            outputFile.WriteLine(Folha1.DE2c.Text)
            outputFile.WriteLine(Folha1.DI1c.Text)
            outputFile.WriteLine(Folha1.DI2c.Text)
            outputFile.WriteLine(Folha1.FPD2c.Text)
            outputFile.WriteLine(Folha1.Dpino1c.Text)
            outputFile.WriteLine(Folha1.Dpino2c.Text)
            outputFile.WriteLine(Folha1.NZ1c.Text)
            outputFile.WriteLine(Folha1.NZ2c.Text)
            outputFile.WriteLine(Folha1.DivFc.Text)
            ' The radio button is stored as 1 or 0, and Ler_arquivo reads this line into reserva2.
            If Folha1.Roda2sim.Checked Then
                outputFile.WriteLine("1")
            Else
                outputFile.WriteLine("0")
            End If
            ' Internayes is stored as 1 only when it equals 1, and as 2 otherwise; for example, 0
            ' or 3 both save as 2.
            If Internayes = 1 Then
                outputFile.WriteLine("1")
            Else
                outputFile.WriteLine("2")
            End If
            outputFile.WriteLine(Folha1.Diainich1c.Text)
            outputFile.WriteLine(Folha1.Diainich2c.Text)
            outputFile.WriteLine(Folha1.CompEngc.Text)

            ' Forty-four filler lines of 1 follow. A new field can take one of these slots without
            ' moving the first 30 positions.
            outputFile.WriteLine("1") 'Reserva
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.WriteLine("1")
            outputFile.Flush()
        End Using
        ' This is reached only after the Using block ends normally. If creating or writing the
        ' file throws, salvofinal keeps its previous value.
        salvofinal = 1
    End Sub
End Module
