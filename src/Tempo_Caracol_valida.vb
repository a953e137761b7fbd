Module Tempo_caracol_valida
    ''' <summary>
    ''' Paints blue the same fields the invalid routine paints red, to flag the result as valid. It
    ''' acts on the default form instance.
    ''' </summary>
    Public Sub Tempo_valida_1()
        With Tempo_Caracol
            .TextBox18.ForeColor = Color.Blue 'Profundidade de Corte
            .TextBox9.ForeColor = Color.Blue 'Profundidade 1a. passada
            .TextBox11.ForeColor = Color.Blue 'Dist Apox
            .TextBox12.ForeColor = Color.Blue 'dist saida
            ' Second-pass depth turns blue here, like the others.
            .TextBox10.ForeColor = Color.Blue 'Profundidade 2a. passada
            .TextBox14.ForeColor = Color.Blue 'Dist Apox
            .TextBox13.ForeColor = Color.Blue 'dist saida
            'Tempo
            .M1p.ForeColor = Color.Blue
            .M2p.ForeColor = Color.Blue
            .Mt.ForeColor = Color.Blue
            .S1p.ForeColor = Color.Blue
            .S2p.ForeColor = Color.Blue
            .St.ForeColor = Color.Blue
            .HMS1p.ForeColor = Color.Blue
            .HMS2p.ForeColor = Color.Blue
            .HMSt.ForeColor = Color.Blue
        End With
    End Sub
End Module
