''' <summary>
''' Flags a fixed list of fields on Sem_fim_e_Coroa as invalid by setting each one's text colour to
''' red, through one public sub that code elsewhere in the project can call without qualifying it.
''' </summary>
Module semfimcoroainvalida
    ''' <summary>
    ''' Only turns the worm-and-wheel fields red and leaves their values unchanged. Setting the
    ''' colour back is left to the caller.
    ''' </summary>
    Public Sub Sem_fim_coroa_invalida_1()

        ' Each assignment stands alone, so their order does not matter, and calling the sub again
        ' changes nothing. A field left out of this list keeps its current colour.
        Sem_fim_e_Coroa.DESFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.DISFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.PASSOSFNC.ForeColor = Color.Red

        Sem_fim_e_Coroa.PASSOSFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.EFSFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.AXAP2c.ForeColor = Color.Red
        Sem_fim_e_Coroa.CUSFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.F1SFC.ForeColor = Color.Red
        Sem_fim_e_Coroa.F2SFC.ForeColor = Color.Red

        Sem_fim_e_Coroa.Passoc.ForeColor = Color.Red

        Sem_fim_e_Coroa.Mfc.ForeColor = Color.Red
        Sem_fim_e_Coroa.ZCOROAc.ForeColor = Color.Red
        Sem_fim_e_Coroa.DMCc.ForeColor = Color.Red
        Sem_fim_e_Coroa.DECOc.ForeColor = Color.Red
        Sem_fim_e_Coroa.DPCOROAc.ForeColor = Color.Red
        Sem_fim_e_Coroa.DICOc.ForeColor = Color.Red
        Sem_fim_e_Coroa.BETACOROAc.ForeColor = Color.Red
        Sem_fim_e_Coroa.PASSOCOc.ForeColor = Color.Red
        Sem_fim_e_Coroa.PassoCOFc.ForeColor = Color.Red
        Sem_fim_e_Coroa.SSOCOROAc.ForeColor = Color.Red
        Sem_fim_e_Coroa.LUCc.ForeColor = Color.Red
        Sem_fim_e_Coroa.LUSCc.ForeColor = Color.Red
        ' The list ends here. A new field that should be flagged with the others has to be added
        ' by hand, because the sub does not loop over the controls.
        Sem_fim_e_Coroa.RCc.ForeColor = Color.Red


    End Sub
End Module
