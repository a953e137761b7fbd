''' <summary>
''' Invalida_Z1_1 turns every gear 1 result field on Folha1 red and sets textoinvalido to 2. This
''' makes both results-saving commands on Folha1 refuse to save.
''' </summary>
Module InvalidaZ1
    Public Sub Invalida_Z1_1()
        Folha1.DE1c.ForeColor = Color.Red
        Folha1.DP1c.ForeColor = Color.Red
        Folha1.DI1c.ForeColor = Color.Red
        Folha1.SSo1c.ForeColor = Color.Red
        Folha1.SSe1c.ForeColor = Color.Red
        Folha1.DB1c.ForeColor = Color.Red
        Folha1.RP1c.ForeColor = Color.Red
        Folha1.Dpino1c.ForeColor = Color.Red
        Folha1.MM1c.ForeColor = Color.Red
        Folha1.W1c.ForeColor = Color.Red
        Folha1.NZ1c.ForeColor = Color.Red
        Folha1.DPdeslo1c.ForeColor = Color.Red
        Folha1.Diainich1c.ForeColor = Color.Red
        Folha1.chang1c.ForeColor = Color.Red

        textoinvalido = 2

    End Sub
End Module
