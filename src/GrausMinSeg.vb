#Region "Imports"

Imports System.Math
#End Region

Module GrausMinSeg
    Sub DecTOgms()

        'Converte angulo decimal para graus, minutos e segundos

        Dim resultadoGraus As Double = Int(ANGdecimal) 'Pega só o valor dos graus sem arredondamento.
        Dim resultadoMinutos As Double = Int(Round((ANGdecimal - resultadoGraus) * 60, 9)) ' Multiplica a decima * 60 para separa os minutos.
        ' Each part is cut by Int, not rounded: 12.5125 gives 12°30'45". Int rounds down, so -1.5
        ' gives -2°30'0".
        Dim resultadoSegundos As Double = Int(Round((((ANGdecimal - resultadoGraus) * 60) - resultadoMinutos) * 60, 6)) ' Pega o restante da decima-os minutos*60 para passar para segundos

        GMStxt = (resultadoGraus & "" & ChrW(176)) & resultadoMinutos & "'" & resultadoSegundos & """" ' Escreve o resultado para o forms.

    End Sub

End Module
