''' <summary>
''' Marks the calculated results on the Cremalheira_1 form as no longer valid by turning their text
''' red, and records that state in Definicoes.textoinvalidocre. Only ForeColor changes, so the
''' previous numbers stay visible in red until something else rewrites or recolours them.
''' </summary>
Module Invalida_pc
    Sub invalida_pc_1()
        ' Covers result boxes for both the rack (suffix 1) and the pinion (suffix 2). Input boxes
        ' such as MNcpc, Alfacpc, Betacpc, X1cpc, X2cpc and Z2cpc keep their colour.
        Cremalheira_1.DE2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.DP2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.DI2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSo1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSo2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSe1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSe2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.DB2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.RP1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.RP2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.Dpino1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.Dpino2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.MM1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.MM2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.W2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.NZ2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.DPdeslo2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.Diainich2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.chang2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.FInt1cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.FInt2cpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.apfcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.passocpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.passofcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.MFcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.Hcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.HPcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.HRcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSo1Tcpc.ForeColor = System.Drawing.Color.Red
        Cremalheira_1.SSo2Tcpc.ForeColor = System.Drawing.Color.Red

        ' The value 2 is stored for other code to read. It is set every time this routine runs,
        ' even if the boxes were already red.
        Definicoes.textoinvalidocre = 2
    End Sub
End Module
