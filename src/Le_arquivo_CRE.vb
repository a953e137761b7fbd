''' <summary>
''' Loads a saved rack and pinion calculation from the file at caminhocre &amp; nomecre into shared
''' variables, one value per line in a fixed order. The Using block closes the reader even if a read
''' or conversion fails. Errors such as a missing file are not caught here and reach the caller.
''' </summary>
Module Le_arquivo_CRE
    Sub Ler_arquivo_CRE()

        ' le o arquivo linha a linha
        Using sr As IO.StreamReader = IO.File.OpenText(caminhocre & nomecre)
            ' The read order defines the file layout: inserting or dropping a line shifts every
            ' later value into the wrong variable.
            Mnpc = sr.ReadLine
            Z1pc = sr.ReadLine
            Z2pc = sr.ReadLine
            Alfapc = sr.ReadLine
            Betapc = sr.ReadLine
            Ecpc = sr.ReadLine
            Apc = sr.ReadLine
            X1pc = sr.ReadLine
            X2pc = sr.ReadLine
            FPDpc = sr.ReadLine
            FPD2pc = sr.ReadLine
            AD1pc = sr.ReadLine
            AD2pc = sr.ReadLine
            FE1pc = sr.ReadLine
            FE2pc = sr.ReadLine
            FRPpc = sr.ReadLine
            CompEngpc = sr.ReadLine
            ' casapc is read from the file, so the decimal count used by the report follows the
            ' saved data.
            casapc = sr.ReadLine
            Hpc = sr.ReadLine
            HPpc = sr.ReadLine
            HRpc = sr.ReadLine
            DE2pc = sr.ReadLine
            DP2pc = sr.ReadLine
            DI2pc = sr.ReadLine
            DPdeslo2pc = sr.ReadLine
            SSo1pc = sr.ReadLine
            SSo2pc = sr.ReadLine
            SSe1pc = sr.ReadLine
            SSe2pc = sr.ReadLine
            Diainich2pc = sr.ReadLine
            chang2pc = sr.ReadLine
            DB2pc = sr.ReadLine
            RP1pc = sr.ReadLine
            RP2pc = sr.ReadLine

            Dpino1pc = sr.ReadLine
            Dpino2pc = sr.ReadLine
            MM1pc = sr.ReadLine
            MM2pc = sr.ReadLine
            NZ2pc = sr.ReadLine
            W2pc = sr.ReadLine
            apfpc = sr.ReadLine
            passopc = sr.ReadLine
            MNfpc = sr.ReadLine
            PassoFpc = sr.ReadLine
            FInterno1pc = sr.ReadLine
            FInterno2pc = sr.ReadLine
            SSo1tpc = sr.ReadLine
            SSo2tpc = sr.ReadLine


            'reserva
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine


        End Using


    End Sub
End Module
