''' <summary>
''' Loads the rack preview's offset and scale settings from the preview form, then draws each
''' checked gear in turn. For each gear it copies that gear's parameters into the shared G4 globals
''' and calls the generic redraw routine. The second copy overwrites the first, so each redraw must
''' use the values set just before it.
''' </summary>
Module Redesenha_preview_cremalheira
    ' ==========================================================================
    ' MODULO: Redesenha_preview_cremalheira
    ' Prepara o Preview para desenho da cremalheira
    ' ==========================================================================
    Sub Chama_botao_contato()
        'roda 1 ou 3 (engrenagem grande)
        DXform_CRE = Preview_CRE.DXformc_CRE.Text
        DYform_CRE = Preview_CRE.DYformc_CRE.Text
        escform_CRE = Preview_CRE.escformc_CRE.Text
        FatorAjEsc_CRE = Preview_CRE.FatorAjEscc_CRE.Text
        [PrintGerar_CRE] = 0

        If Preview_CRE.Monta_CkBox8_CRE.Checked = True Then
            If Preview_CRE.CheckBox2_CRE.Checked = True Then
                centroformxpr_CRE = 300
            End If
        End If
        Dim DeslocContato As Single
        If Preview_CRE.Congel_CkBox6_CRE.Checked = False Then
            ' This is the horizontal shift that brings the gears into contact. With DP1pc 60 and
            ' DP2pc 20 it is (60 - 20) / 4 = 10. When the Congel box is checked it stays 0, so the
            ' view stops moving.
            DeslocContato = (DP1pc - DP2pc) / 4
            If Internayes = 2 Then
                ' When Internayes is 2 the shift uses half of each value instead: with DP1pc 60
                ' and ECRealpc 25 it is 30 - 12.5 = 17.5.
                DeslocContato = DP1pc / 2 - Definicoes.ECRealpc / 2
            End If
        Else
            'quando grava pdf não continua a deslocar
        End If
        Preview_CRE.PictureBox2_CRE.Refresh()
        primeiraimg_CRE = 2
        If [PrintGerar_CRE] = 0 Then
            Dim l2 As Integer
            l2 = Convert.ToInt32(Preview_CRE.PictureBox2_CRE.Width)
            Dim h2 As Integer
            h2 = Convert.ToInt32(Preview_CRE.PictureBox2_CRE.Height)
            ' PrintGerar_CRE was set to 0 above, so every call creates a new bitmap the size of
            ' the picture box before any gear is drawn.
            PrintImagem_CRE = New Bitmap(l2, h2)
        End If
        If Preview_CRE.CheckBox1_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z1pc
            DPG4 = DP1pc
            DEG4 = DE1pc
            DIG4 = DI1pc
            DBG4 = DB1pc
            SSoG4 = SSo1pc
            RPG4 = RP1pc
            XG4 = X1pc
            RODAG4 = 1
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE1pc
            DPdesloG4 = DPdeslo1pc
            ECRealG4 = ECRealpc
            If ContadorPC = 0 Then
                ' The scale is derived only while ContadorPC is 0. SSoG4 5 and factor 2 give
                ' Int(100 / 10) = 10. Later calls keep the value read from the text box.
                escform_CRE = Int(100 / (SSoG4 * FatorAjEsc_CRE))
                ContadorPC = 1
            End If
            Preview_CRE.escformc_CRE.Text = escform_CRE
            ' The shift is written back in scaled units: -10 * 10 * 2 = -200.
            Preview_CRE.DXformc_CRE.Text = -DeslocContato * escform_CRE * FatorAjEsc_CRE
            Preview_CRE.DYformc_CRE.Text = 0 * escform_CRE
            [PrintGerar] = 1
            Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()
        End If
        If Preview_CRE.CheckBox2_CRE.Checked = True Then
            MG4 = Mnpc
            ZG4 = Z2pc
            DPG4 = DP2pc
            DEG4 = DE2pc
            DIG4 = DI2pc
            DBG4 = DB2pc
            SSoG4 = SSo2pc
            RPG4 = RP2pc
            XG4 = X2pc
            RODAG4 = 2
            AHG4 = Betapc
            AHRADG4 = Betaradpc
            ALFARADG4 = Alfaradpc
            EVOAPFG4 = evoapfpc
            FE1G4 = FE2pc
            DPdesloG4 = DPdeslo2pc
            ECRealG4 = ECRealpc
            [PrintGerar_CRE] = 1
            Preview_generico_a90_v5_CRE.Redesenha_preview_generico_a90_CRE()
        End If

        centroformxpr_CRE = 300
        PANcontrole = 0
    End Sub
End Module
