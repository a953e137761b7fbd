Imports System.IO

''' <summary>
''' Reads a model file whose fields are fixed by line position. Reading order must match the order
''' the file was written in, or every later field shifts.
''' </summary>
Module Le_arquivo_Modelo

    Public Sub Ler_arquivo_Modelo()
        ' The path is a plain concatenation, so caminhomodelo must end with a separator. A missing
        ' file throws from File.OpenText, and nothing here catches it. Using closes the file even
        ' if a line fails to convert.
        Using sReader As StreamReader = File.OpenText(caminhomodelo + nomearq)

        ' Each line is assigned straight from text, so numeric targets are converted with the
        ' current culture's decimal separator. ReadLine returns Nothing past the end of the file,
        ' so a short file is not detected here.
        Mn = sReader.ReadLine   ' Normal module
        Z1 = sReader.ReadLine  'Nº de dentes da engrenagem
        Z2 = sReader.ReadLine  'Nº de dentes do pinhão
        Alfa = sReader.ReadLine  'ângulo da ferramenta
        Beta = sReader.ReadLine  'ângulo dos dentes
        Ec = sReader.ReadLine  'Largura do dente
        X1 = sReader.ReadLine  'coeficiente de correção da engrenagem
        X2 = sReader.ReadLine  'coeficiente de correção do pinhão
        FPD = sReader.ReadLine  'dimensão padrão
        FE1 = sReader.ReadLine  'fonte da engrenagem
        FE2 = sReader.ReadLine  'fonte do pinhão
        AD1 = sReader.ReadLine  'addendum da engrenagem
        AD2 = sReader.ReadLine  'addendum do pinhão
        FRP = sReader.ReadLine  'fonte do raio do pé
        casa = sReader.ReadLine '0 para dente de abelha ou 1 para helicoidal
        DE1g = sReader.ReadLine 'Diâmetro Externo da Engrenagem
        DE2g = sReader.ReadLine 'Diâmetro Externo do Pinhão
        DI1g = sReader.ReadLine 'Diâmetro interno da Engrenagem
        DI2g = sReader.ReadLine 'Diâmetro interno do Pinhão

        FPD2 = sReader.ReadLine

        Dpino1 = sReader.ReadLine
        Dpino2 = sReader.ReadLine
        NZ1 = sReader.ReadLine
        NZ2 = sReader.ReadLine
        DivF = sReader.ReadLine


        ' reserva2 has its own variable, unlike the discarded lines below.
        reserva2 = sReader.ReadLine

        Internayes = sReader.ReadLine

        Diainich1 = sReader.ReadLine
        Diainich2 = sReader.ReadLine

        CompEng = sReader.ReadLine

        ' The next 44 lines only move the reader past reserved slots. Each one overwrites reserva,
        ' so only the last value is kept. A new field must take a reserved slot to keep the layout
        ' unchanged.
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine

        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine

        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine
        reserva = sReader.ReadLine

        End Using

    End Sub

End Module
