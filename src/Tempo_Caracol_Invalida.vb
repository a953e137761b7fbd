Module Tempo_caracol_Invalida
    ''' <summary>
    ''' Paints red the depth, approach and exit fields and all nine time fields, to flag the result
    ''' as invalid. It acts on the default form instance.
    ''' </summary>
    Public Sub Tempo_invalida_1()
        With Tempo_Caracol
            .TextBox18.ForeColor = Color.Red 'Profundidade de Corte
            .TextBox9.ForeColor = Color.Red 'Profundidade 1a. passada
            .TextBox11.ForeColor = Color.Red 'Dist Apox
            .TextBox12.ForeColor = Color.Red 'dist saida
            ' Second-pass depth turns red here, but the valid routine resets it to black rather
            ' than blue.
            .TextBox10.ForeColor = Color.Red 'Profundidade 2a. passada
            .TextBox14.ForeColor = Color.Red 'Dist Apox
            .TextBox13.ForeColor = Color.Red 'dist saida
            'Tempo
            .M1p.ForeColor = Color.Red
            .M2p.ForeColor = Color.Red
            .Mt.ForeColor = Color.Red
            .S1p.ForeColor = Color.Red
            .S2p.ForeColor = Color.Red
            .St.ForeColor = Color.Red
            .HMS1p.ForeColor = Color.Red
            .HMS2p.ForeColor = Color.Red
            .HMSt.ForeColor = Color.Red
        End With
    End Sub
End Module
