''' <summary>
''' Marks the rack form's result fields by turning their text blue and locking most of them against
''' editing. It takes no input and changes only the colour and edit state of controls on
''' Cremalheira_1, never their values, so calling it again has no further effect.
''' </summary>
Module Valida_pc
    Sub Valida_pc_1()
        ' Thirty fields get blue text, which sets them apart as values the program fills in.
        Cremalheira_1.DE2cpc.ForeColor = Color.Blue
        Cremalheira_1.DP2cpc.ForeColor = Color.Blue
        Cremalheira_1.DI2cpc.ForeColor = Color.Blue
        Cremalheira_1.SSo1cpc.ForeColor = Color.Blue
        Cremalheira_1.SSo2cpc.ForeColor = Color.Blue
        Cremalheira_1.SSe1cpc.ForeColor = Color.Blue
        Cremalheira_1.SSe2cpc.ForeColor = Color.Blue
        Cremalheira_1.DB2cpc.ForeColor = Color.Blue
        Cremalheira_1.RP1cpc.ForeColor = Color.Blue
        Cremalheira_1.RP2cpc.ForeColor = Color.Blue
        Cremalheira_1.Dpino1cpc.ForeColor = Color.Blue
        Cremalheira_1.Dpino2cpc.ForeColor = Color.Blue
        Cremalheira_1.MM1cpc.ForeColor = Color.Blue
        Cremalheira_1.MM2cpc.ForeColor = Color.Blue
        Cremalheira_1.W2cpc.ForeColor = Color.Blue
        Cremalheira_1.NZ2cpc.ForeColor = Color.Blue
        Cremalheira_1.DPdeslo2cpc.ForeColor = Color.Blue
        Cremalheira_1.Diainich2cpc.ForeColor = Color.Blue
        Cremalheira_1.chang2cpc.ForeColor = Color.Blue
        Cremalheira_1.FInt1cpc.ForeColor = Color.Blue
        Cremalheira_1.FInt2cpc.ForeColor = Color.Blue
        Cremalheira_1.apfcpc.ForeColor = Color.Blue
        Cremalheira_1.passocpc.ForeColor = Color.Blue
        Cremalheira_1.passofcpc.ForeColor = Color.Blue
        Cremalheira_1.MFcpc.ForeColor = Color.Blue
        Cremalheira_1.Hcpc.ForeColor = Color.Blue
        Cremalheira_1.HPcpc.ForeColor = Color.Blue
        Cremalheira_1.HRcpc.ForeColor = Color.Blue
        Cremalheira_1.SSo1Tcpc.ForeColor = Color.Blue
        Cremalheira_1.SSo2Tcpc.ForeColor = Color.Blue

        ' Only 24 of the blue fields are locked. apfcpc, passocpc, passofcpc, MFcpc, SSo1Tcpc and
        ' SSo2Tcpc are coloured but stay writable, so when adding or removing a field, check both
        ' lists to keep colour and lock in step.
        Cremalheira_1.DE2cpc.ReadOnly = True
        Cremalheira_1.DP2cpc.ReadOnly = True
        Cremalheira_1.DI2cpc.ReadOnly = True
        Cremalheira_1.SSo1cpc.ReadOnly = True
        Cremalheira_1.SSo2cpc.ReadOnly = True
        Cremalheira_1.SSe1cpc.ReadOnly = True
        Cremalheira_1.SSe2cpc.ReadOnly = True
        Cremalheira_1.DB2cpc.ReadOnly = True
        Cremalheira_1.RP1cpc.ReadOnly = True
        Cremalheira_1.RP2cpc.ReadOnly = True
        Cremalheira_1.Dpino1cpc.ReadOnly = True
        Cremalheira_1.Dpino2cpc.ReadOnly = True
        Cremalheira_1.MM1cpc.ReadOnly = True
        Cremalheira_1.MM2cpc.ReadOnly = True
        Cremalheira_1.W2cpc.ReadOnly = True
        Cremalheira_1.NZ2cpc.ReadOnly = True
        Cremalheira_1.DPdeslo2cpc.ReadOnly = True
        Cremalheira_1.Diainich2cpc.ReadOnly = True
        Cremalheira_1.chang2cpc.ReadOnly = True
        Cremalheira_1.FInt1cpc.ReadOnly = True
        Cremalheira_1.FInt2cpc.ReadOnly = True
        Cremalheira_1.Hcpc.ReadOnly = True
        Cremalheira_1.HPcpc.ReadOnly = True
        Cremalheira_1.HRcpc.ReadOnly = True
    End Sub
End Module
