''' <summary>
''' Flags the values shown in 28 Folha1 controls, paired by the suffixes 1 and 2, by turning their
''' text red, then sets the shared flag textoinvalido to 2. Only ForeColor changes; the text is left
''' as it is, and nothing here restores the original color.
''' </summary>
Module Invalida_resultados
    Sub invalida()
        Folha1.DE1c.ForeColor = Color.Red
        Folha1.DE2c.ForeColor = Color.Red
        Folha1.DP1c.ForeColor = Color.Red
        Folha1.DP2c.ForeColor = Color.Red
        Folha1.DI1c.ForeColor = Color.Red
        Folha1.DI2c.ForeColor = Color.Red
        Folha1.SSo1c.ForeColor = Color.Red
        Folha1.SSo2c.ForeColor = Color.Red
        Folha1.SSe1c.ForeColor = Color.Red
        Folha1.SSe2c.ForeColor = Color.Red
        Folha1.DB1c.ForeColor = Color.Red
        Folha1.DB2c.ForeColor = Color.Red
        Folha1.RP1c.ForeColor = Color.Red
        Folha1.RP2c.ForeColor = Color.Red
        Folha1.Dpino1c.ForeColor = Color.Red
        Folha1.Dpino2c.ForeColor = Color.Red
        Folha1.MM1c.ForeColor = Color.Red
        Folha1.MM2c.ForeColor = Color.Red
        Folha1.W1c.ForeColor = Color.Red
        Folha1.W2c.ForeColor = Color.Red
        Folha1.NZ1c.ForeColor = Color.Red
        Folha1.NZ2c.ForeColor = Color.Red
        Folha1.DPdeslo1c.ForeColor = Color.Red
        Folha1.DPdeslo2c.ForeColor = Color.Red
        Folha1.Diainich1c.ForeColor = Color.Red
        Folha1.Diainich2c.ForeColor = Color.Red
        Folha1.chang1c.ForeColor = Color.Red
        Folha1.chang2c.ForeColor = Color.Red
        ' This is set only after every color change above has run, and nothing here resets it.
        textoinvalido = 2
    End Sub
End Module
