Module Pontos_Invo_Eldatix_v2
    ''' <summary>
    ''' Runs the point generator for the machine chosen in MAQCOM. Values 3 and 4 only show a
    ''' warning, and any other value does nothing. "Fim" is always shown at the end.
    ''' </summary>
    Public Sub ptos_invo_2()

        If MAQCOM = 1 Then
            'Lê os pontos da GROB.
            GROB.Grob_siemens840D()
        End If


        If MAQCOM = 2 Then
            'Lê os pontos da Mazak Integrex.
            MazakIntgrex.Mazak_integrex()
        End If

        If MAQCOM = 5 Then
            'Lê os pontos da Mazak Variaxis_1.
            MazakVariaxis.MazakVariaxis_1()
        End If

        If MAQCOM = 6 Then
            'Lê os pontos da Mazak Variaxis_2.
            MazakVariaxisJ300_r1.MazakVariaxis_2()
        End If

        If MAQCOM = 7 Then
            'Lê os pontos da Mazak Integrex i300.
            MazakIntegrexi300_r2.MazakIntegrexi300_2()
        End If

        If MAQCOM = 8 Then
            'Lê os pontos da Okuma Multus.
            If RadiORlong = 1 Then
                ' RadiORlong chooses between the two Okuma routines. Any value other than 1 or 2
                ' generates no points.
                OkumaMultusU3000_r1.OkumaMultusU3000_1()
            End If
            If RadiORlong = 2 Then
                OkumaMultusU3000_flanco_r1.OkumaMultusU3000_flanco_1()
            End If
        End If

        If MAQCOM = 3 Or MAQCOM = 4 Then
            MsgBox("Por favor defina a máquina CNC")
        End If

        MsgBox("Fim")
    End Sub

End Module
