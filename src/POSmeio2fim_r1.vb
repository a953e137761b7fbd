Module POSmeio2fim_r1
    Public Sub Pospmeio2fim_1()

        'pontos iniciais ferramenta
        yy1final = yy1
        corsimu = 4
        If Invo.RBF162.Checked = False Then
            'fim do ficheiro e sub-rotina que desenha a ferramenta
            Call Desenha_ferr_DXF_1.Desenha_fer_1()
        Else
            Call Desenha_ferr162_DXF_1.DeseDesenha_fer162_1()
        End If

    End Sub
End Module
