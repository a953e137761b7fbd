''' <summary>
''' Loads a file saved by Gravar_arquivo from caminho &amp; nomearq into shared module variables,
''' with one ReadLine per position in the writer's order. The values go into variables such as Mn
''' and DE1g, not into Folha1's controls. The 44 trailing filler lines are read and discarded.
''' </summary>
Module Le_arquivo
    Sub Ler_arquivo()
        Using sr As System.IO.StreamReader =
        System.IO.File.OpenText(caminho & nomearq)
            ' StreamReader.ReadLine returns Nothing once the file is exhausted. A file shorter
            ' than expected therefore leaves the remaining variables set to Nothing instead of
            ' raising an error.
            Mn = sr.ReadLine
            Z1 = sr.ReadLine
            Z2 = sr.ReadLine
            Alfa = sr.ReadLine
            Beta = sr.ReadLine
            Ec = sr.ReadLine
            X1 = sr.ReadLine
            X2 = sr.ReadLine
            FPD = sr.ReadLine
            FE1 = sr.ReadLine
            FE2 = sr.ReadLine
            AD1 = sr.ReadLine
            AD2 = sr.ReadLine
            FRP = sr.ReadLine
            casa = sr.ReadLine
            DE1g = sr.ReadLine
            DE2g = sr.ReadLine
            DI1g = sr.ReadLine
            DI2g = sr.ReadLine
            FPD2 = sr.ReadLine
            Dpino1 = sr.ReadLine
            Dpino2 = sr.ReadLine
            NZ1 = sr.ReadLine
            NZ2 = sr.ReadLine
            DivF = sr.ReadLine
            ' This line holds the Roda2sim flag, written as 1 or 0, and it lands in reserva2.
            reserva2 = sr.ReadLine
            ' This line holds 1 or 2 as written by Gravar_arquivo, and it is assigned to
            ' Internayes as read.
            Internayes = sr.ReadLine
            Diainich1 = sr.ReadLine
            Diainich2 = sr.ReadLine
            CompEng = sr.ReadLine
            'esses são reservas.p/ futuro aumento no número de variáveis entradas pelo usuário
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
            reserva = sr.ReadLine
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
