Module Valida_resultados
    ''' <summary>
    ''' Marks the computed fields on the default Folha1 instance as results: blue text and
    ''' read-only, so the user cannot type over them. Each field comes as a 1 and 2 pair. This
    ''' routine only sets ReadOnly to True and never clears it.
    ''' </summary>
    Public Sub valida()
        With Folha1
            .DE1c.ForeColor = Color.Blue 'DE1
            .DE2c.ForeColor = Color.Blue 'DE2
            .DP1c.ForeColor = Color.Blue 'DP1
            .DP2c.ForeColor = Color.Blue 'DP2
            .DI1c.ForeColor = Color.Blue 'DI1
            .DI2c.ForeColor = Color.Blue 'DI2
            .SSo1c.ForeColor = Color.Blue 'SSo1
            .SSo2c.ForeColor = Color.Blue 'SSo2
            .SSe1c.ForeColor = Color.Blue 'SSe1
            .SSe2c.ForeColor = Color.Blue 'SSe2
            .DB1c.ForeColor = Color.Blue 'DB1
            .DB2c.ForeColor = Color.Blue 'DB2
            .RP1c.ForeColor = Color.Blue 'RP1
            .RP2c.ForeColor = Color.Blue 'RP2
            .Dpino1c.ForeColor = Color.Blue 'Dpino1
            .Dpino2c.ForeColor = Color.Blue 'Dpino2
            .MM1c.ForeColor = Color.Blue 'MM1
            .MM2c.ForeColor = Color.Blue 'MM2
            .W1c.ForeColor = Color.Blue 'W1
            .W2c.ForeColor = Color.Blue 'W2
            .NZ1c.ForeColor = Color.Blue 'NZ1
            .NZ2c.ForeColor = Color.Blue 'NZ2
            .DPdeslo1c.ForeColor = Color.Blue 'DPdeslo1
            .DPdeslo2c.ForeColor = Color.Blue 'DPdeslo2
            .Diainich1c.ForeColor = Color.Blue 'Diainich1
            .Diainich2c.ForeColor = Color.Blue 'Diainich2
            .chang1c.ForeColor = Color.Blue 'Changabil1
            .chang2c.ForeColor = Color.Blue 'Changabil2
            ' Locking is kept separate from coloring, so every field added above also needs its
            ' ReadOnly line here.
            .DE1c.ReadOnly = True 'DE1
            .DE2c.ReadOnly = True 'DE2
            .DP1c.ReadOnly = True 'DP1
            .DP2c.ReadOnly = True 'DP2
            .DI1c.ReadOnly = True 'DI1
            .DI2c.ReadOnly = True 'DI2
            .SSo1c.ReadOnly = True 'SSo1
            .SSo2c.ReadOnly = True 'SSo2
            .SSe1c.ReadOnly = True 'SSe1
            .SSe2c.ReadOnly = True 'SSe2
            .DB1c.ReadOnly = True 'DB1
            .DB2c.ReadOnly = True 'DB2
            .RP1c.ReadOnly = True 'RP1
            .RP2c.ReadOnly = True 'RP2
            .Dpino1c.ReadOnly = True 'Dpino1
            .Dpino2c.ReadOnly = True 'Dpino2
            .MM1c.ReadOnly = True 'MM1
            .MM2c.ReadOnly = True 'MM2
            .W1c.ReadOnly = True 'W1
            .W2c.ReadOnly = True 'W2
            .NZ1c.ReadOnly = True 'NZ1
            .NZ2c.ReadOnly = True 'NZ2
            .DPdeslo1c.ReadOnly = True 'DPdeslo1
            .DPdeslo2c.ReadOnly = True 'DPdeslo2
            .Diainich1c.ReadOnly = True 'Diainich1
            .Diainich2c.ReadOnly = True 'Diainich2
            .chang1c.ReadOnly = True 'Changabil1
            .chang2c.ReadOnly = True 'Changabil2
        End With
    End Sub
End Module
