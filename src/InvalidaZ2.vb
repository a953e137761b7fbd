''' <summary>
''' Invalida_Z2_1 does the same for gear 2's result fields and sets the same textoinvalido flag, so
''' a change to either gear blocks saving the results.
''' </summary>
Module InvalidaZ2
    Public Sub Invalida_Z2_1()
        Roda_Dentada.Folha1.DE2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.DP2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.DI2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.SSo2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.SSe2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.DB2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.RP2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.Dpino2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.MM2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.W2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.NZ2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.DPdeslo2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.Diainich2c.ForeColor = Color.Red
        Roda_Dentada.Folha1.chang2c.ForeColor = Color.Red

        ' Saving is allowed only when textoinvalido is not 2, and nothing in this module sets it
        ' back.
        textoinvalido = 2

    End Sub
End Module
