' Computes worm and worm-wheel geometry from the values typed into the form, shows the results in
' text boxes and a log, and writes a list of profile points to a text file. All of it happens in
' the Button1 click handler. It checks the inputs, then derives the wheel diameter, pitch, module,
' helix angle and center distance in that order. After that it formats and colors the result boxes
' and writes three point sections to Matrix_SFCO.txt in the folder held by caminhosf. Class-level
' fields carry state between clicks: PrimeSF is set to 2 after a completed run, MnornalSF lets one
' run take the module from the Mfc box, and Primcalcsf decides whether the worm and wheel
' diameters are recomputed or kept.
#Region "Imports"

Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D

#End Region

Partial Public Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

#Region "Calculo"

    ''' <summary>
    ''' Inputs that are not numbers are reported before any field is cleared, and the method returns
    ''' with Button1 still enabled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' With the "DEMO" serial only a message is shown and no calculation runs, but control
        ' still reaches the end of the handler, where Button1 is greyed and disabled.
        If serial = "DEMO" Then

            MsgBox("Você precisa comprar a licença para usar essa função")
        Else


            ' XCOROAC only has to hold a number once PrimeSF is no longer 1, because on that run
            ' the box is overwritten with 0 just below; Mfc is not part of this check.
            If Not (IsNumeric(Relacaoc.Text) AndAlso IsNumeric(Nentradasc.Text) AndAlso IsNumeric(ECc.Text) AndAlso IsNumeric(DPSFc.Text) AndAlso IsNumeric(Alfac.Text) AndAlso (PrimeSF = 1 OrElse IsNumeric(XCOROAC.Text)) AndAlso IsNumeric(TextBox1.Text) AndAlso IsNumeric(TextBox2.Text)) Then
                MsgBox("Preencha todos os campos com valores numéricos")
                Exit Sub
            End If

            ' A first run therefore always uses zero profile shift; later runs read whatever the
            ' user typed in XCOROAC.
            If PrimeSF = 1 Then XCOROAC.Text = 0
            ' Both output strings are emptied so the log shows only this run's values.
            Saida_sf = ""
            recomendado_sf = ""

            ProgressBar1.Value = 0

            '\\\\\Entrada do usuario/////////

            Relacao_sf = CDbl(Relacaoc.Text) 'relacao de transmissao (Zp/ZSoma)

            Nentradas_sf = CInt(Nentradasc.Text) 'numero das entradas 

            EC_sf = CDbl(ECc.Text)

            DPSF_sf = CDbl(DPSFc.Text) 'diametro do sem fim

            ' Tooth count is not rounded, so a fractional ratio gives a fractional count that
            ' feeds Passo_sf and CUSF; e.g. 2 entries × ratio 20 = 40 teeth. A zero count makes
            ' the Double division below yield Infinity rather than throw.
            Zc_sf = Nentradas_sf * Relacao_sf 'nuemro de dente da coroa Z1 = numero de entrada do sem fim Z2= numero de dentes da coroa

            Alfa_sf = CDbl(Alfac.Text) 'angulo da hélice

            Xcoroa = CDbl(XCOROAC.Text)

            Folga_coroa = CDbl(TextBox1.Text)

            Folga_sf = CDbl(TextBox2.Text)


            ' Equals 2·EC − DPSF: center distance 100 and worm pitch diameter 40 give a wheel
            ' pitch diameter of (100 − 20)·2 = 160.
            DPc_sf = (EC_sf - DPSF_sf / 2) * 2

            'calculo para o modulo frontal e passo frontal
            Passo_sf = (DPc_sf * Math.PI) / Zc_sf 'esse passo frontal é o passo da helice 

            ' Passo_sf = π·DPc/Zc, so the derived module is DPc/Zc: 160π/40 ≈ 12.566 gives Mf = 4.
            ' The typed Mfc value replaces it only when PrimeSF and MnornalSF are both 2.
            ' MnornalSF is then reset to 1, so the override lasts one click, and Passo_sf keeps
            ' the derived value.
            If PrimeSF = 2 Then

                If MnornalSF = 2 Then

                    Mf_sf = CDbl(Mfc.Text) 'esse módulo frontal é identico no sem fim e na coroa é importante setar isso
                    MnornalSF = 1
                Else

                    Mf_sf = Passo_sf / Math.PI
                End If

            Else

                Mf_sf = Passo_sf / Math.PI 'esse módulo frontal é identico no sem fim e na coroa é importante setar isso

            End If

            ' Shows the module actually used, whichever branch produced it; the text is rounded by
            ' FormatNumber further down.
            Mfc.Text = Mf_sf
            Passoc.Text = Passo_sf

            'calculo dos dimensões deslsigados (RELAÇÃO DE INTERFERENCIA)

            If Primcalcsf = 0 Then

                ' Recomputed only while Primcalcsf is 0; otherwise DESF_sf and DISF_sf keep the
                ' values they already hold, and the clearances below use those. Example: DPSF 40,
                ' Mf 4 gives tip 48 and root 40 − 2·1.25·4 = 30.
                DESF_sf = DPSF_sf + (2 * Mf_sf)
                DISF_sf = DPSF_sf - (2 * (1.25 * Mf_sf))

            End If

            'calculo para o angulo da hélice, modulo normal e entre centro

            Betarad_sf = Math.Atan((Passo_sf * Nentradas_sf) / (DPSF_sf * Math.PI)) 'angulo em radiano PARA COROA E SEM FIM

            ' The tangent is lead (pitch × entries) over the worm pitch circumference: 12.566·2 /
            ' (40π) = 0.2, so Betarad ≈ 0.1974 rad ≈ 11.31°.
            Beta_sf = (Betarad_sf * 180) / Math.PI 'angulo da hélice

            ' Example: 4·cos(11.31°) ≈ 3.922.
            Mn_sf = Mf_sf * Cos(Betarad_sf) 'módulo normal

            ' Profile shift is scaled by the normal module: X = 0.5 gives 160 + 2·0.5·3.922 ≈
            ' 163.92, and X = 0 leaves 160.
            DPcx_sf = DPc_sf + (2 * Xcoroa * Mn_sf)

            ' Built from the shifted diameter, so it can differ from the typed EC; with X = 0 it
            ' returns EC exactly (80 + 20 = 100).
            ECC_sf = (DPcx_sf / 2) + (DPSF_sf / 2) 'entre centro 

            Mnc.Text = Mn_sf
            ECCc.Text = ECC_sf

            Passo_nf = Mn_sf * Math.PI 'passo normal

            'Calculo para a ESPEÇURA FRONTAL DA COROA (requerido no calculo do entre centro ajustado)(BASEADO EM ARTIGO ONLINE Calculation and verification to the teeth contact of spiral bevel at 21 degrees pressure angle)

            Alfarad_sf = (Alfa_sf * (Math.PI) / 180)

            ' Wheel tooth thickness on the normal module: X = 0 gives 3.922·π/2 ≈ 6.161, and a
            ' positive X adds 2X·tan α·Mn.
            SSocoroa = Mn_sf * (((Math.PI / 2) + (2 * Xcoroa * Tan(Alfarad_sf))))

            'ESPESSURA FRONTAL DO SEM FIM ***EFT1*** (BASEADO EM ARTIGO )

            EFSF = Passo_sf / 2

            'calculos para o angulo de pressão aparente

            apfradcoroa = Atan(Tan(Alfarad_sf) / Cos(Betarad_sf))

            ' Apparent pressure angle: α 20° and β 11.31° give tan 20° / cos β = 0.3640 / 0.9806 ≈
            ' 0.3712, about 20.36°. The radian form drives the flank offsets of the point file.
            apfcoroa = apfradcoroa * 180 / Math.PI ' angulo de pressao com unidade * 180 / PI

            ' Involute function, inv(a) = tan a − a, taken at the apparent pressure angle.
            evoapfcoroa = Tan(apfradcoroa) - apfradcoroa

            ' Base diameter is taken from the unshifted pitch diameter DPc_sf, not from DPcx_sf.
            DBcoroa = DPc_sf * Cos(apfradcoroa)

            ' MOD DEFERENCIA EXTERNA DA COROA CORRESPONDENTE 
            If RadioButton2.Checked = True Then

                ' The radio button chooses the module for the wheel addendum only; the wheel root
                ' below always uses Mf_sf.
                MDEFEXT = Mf_sf

            Else

                MDEFEXT = Mn_sf

            End If
            'DEFINIÇÃO DO DIAMETRO EXTERNO E INTERNO DA COROA E DO LIMITE INTERFERENCIA PARA COROA 
            If Primcalcsf = 0 Then
                ' Guarded by Primcalcsf like the worm diameters. Example with RadioButton2
                ' checked: 160 + 2·4 = 168 and 160 − 2.5·4 = 150.
                DECO = (DPcx_sf) + (2 * MDEFEXT)
                DICO = (DPcx_sf) - (2.5 * Mf_sf)

            End If

            ' Radial clearances: center distance minus worm root radius minus wheel tip radius,
            ' and center distance minus worm tip radius minus wheel root radius. Example: 100 − 15
            ' − 84 = 1 and 100 − 24 − 75 = 1. A negative result turns its box red further down.
            F1SF = ECC_sf - (DISF_sf / 2) - (DECO / 2)
            F2SF = ECC_sf - (DESF_sf / 2) - (DICO / 2)

            ' Example: 2·4·(1 + √40) ≈ 58.60.
            CUSF = ((2 * ((Mf_sf) * (1 + (Math.Sqrt(Zc_sf))))))
            ' Example: 2·4·√(40/4 + 1) = 8·√11 ≈ 26.53.
            LUC = (2 * (Mf_sf) * (Math.Sqrt(((DPSF_sf / (Mf_sf)) + 1))))
            ' Int rounds down, so 26.53 + 4 = 30.53 becomes 30; the box still shows casa decimal
            ' zeros after formatting.
            LUSC = Int(LUC + (Mf_sf))
            ' Twice the typed pressure angle, in degrees.
            AXAP2 = (2 * (Alfa_sf))

            'calculos auxiliares

            RC = (DPSF_sf / 2) - Mf_sf

            ' DMC is guarded like DECO and taken from it: 168 + 4 = 172.
            If Primcalcsf = 0 Then

                DMC = (DECO) + (Mf_sf)

            End If

            ' Apparent pressure angle in degrees, not doubled like AXAP2.
            AXAP2F = apfcoroa

            ' Wheel thickness minus the worm clearance scaled by cos β: 6.161 − 0.2·0.9806 ≈
            ' 5.965.
            EFSFN = SSocoroa - Folga_sf * Cos(Betarad_sf)

            '\\\\\\\\\\\\SAIDA///////////

            Saida_sf = Saida_sf + "Numero dentes coroa = " & Zc_sf & Environment.NewLine 'saida de todas as informancoes calculadas(serve tambem para o parafuso sem fim)
            ' The log receives only these seven values; every other result is shown only in its
            ' text box.
            Saida_sf = Saida_sf + "Diâmetro primitivo da coroa = " & DPc_sf & Environment.NewLine
            Saida_sf = Saida_sf + "Diâmetro externo do sem fim = " & DESF_sf & Environment.NewLine
            Saida_sf = Saida_sf + "Diâmetro interno do sem fim = " & DISF_sf & Environment.NewLine
            Saida_sf = Saida_sf + "Passo Frontal= " & Passo_sf & Environment.NewLine
            Saida_sf = Saida_sf + "Ângulo de hélice da coroa = " & Beta_sf & Environment.NewLine
            Saida_sf = Saida_sf + "Módulo normal = " & Mn_sf & Environment.NewLine

            log.Text = Saida_sf

            DESFc.Text = DESF_sf
            DISFc.Text = DISF_sf
            PASSOSFc.Text = Passo_sf
            PASSOCOc.Text = Passo_nf
            ZCOROAc.Text = Zc_sf
            DPCOROAc.Text = DPc_sf
            BETACOROAc.Text = Beta_sf
            DECOc.Text = DECO
            DICOc.Text = DICO
            ' Only the displayed thicknesses are reduced by the clearances; EFSF and SSocoroa keep
            ' their full values, and the point file uses the unreduced EFSF.
            EFSFc.Text = EFSF - Folga_sf
            F1SFC.Text = F1SF
            F2SFC.Text = F2SF
            PASSOSFNC.Text = Passo_nf
            SSOCOROAc.Text = SSocoroa - Folga_coroa
            PassoCOFc.Text = Passo_sf
            CUSFc.Text = CUSF
            LUCc.Text = LUC
            LUSCc.Text = LUSC
            AXAP2c.Text = AXAP2
            RCc.Text = RC
            DMCc.Text = DMC
            AXAP2Fc.Text = AXAP2F
            EFSFNc.Text = EFSFN

            'formats//////////////////////////////////////////////////////////////////////////////////////


            DESFc.Text = FormatNumber(DESFc.Text, casa, , , TriState.False)
            ' FormatNumber rounds to casa decimals, and the last argument, TriState.False, turns
            ' off digit grouping, so no thousands separator is put into the text that CDbl reads
            ' on a later click.
            DISFc.Text = FormatNumber(DISFc.Text, casa, , , TriState.False)
            PASSOSFc.Text = FormatNumber(PASSOSFc.Text, casa, , , TriState.False)
            PASSOCOc.Text = FormatNumber(PASSOCOc.Text, casa, , , TriState.False)
            PassoCOFc.Text = FormatNumber(PassoCOFc.Text, casa, , , TriState.False)
            ZCOROAc.Text = FormatNumber(ZCOROAc.Text, casa, , , TriState.False)
            DPCOROAc.Text = FormatNumber(DPCOROAc.Text, casa, , , TriState.False)
            BETACOROAc.Text = FormatNumber(BETACOROAc.Text, casa, , , TriState.False)
            DECOc.Text = FormatNumber(DECOc.Text, casa, , , TriState.False)
            DICOc.Text = FormatNumber(DICOc.Text, casa, , , TriState.False)
            EFSFc.Text = FormatNumber(EFSFc.Text, casa, , , TriState.False)
            F1SFC.Text = FormatNumber(F1SFC.Text, casa, , , TriState.False)
            F2SFC.Text = FormatNumber(F2SFC.Text, casa, , , TriState.False)
            PASSOSFNC.Text = FormatNumber(PASSOSFNC.Text, casa, , , TriState.False)
            CUSFc.Text = FormatNumber(CUSFc.Text, casa, , , TriState.False)
            LUCc.Text = FormatNumber(LUCc.Text, casa, , , TriState.False)
            LUSCc.Text = FormatNumber(LUSCc.Text, casa, , , TriState.False)
            AXAP2c.Text = FormatNumber(AXAP2c.Text, casa, , , TriState.False)
            RCc.Text = FormatNumber(RCc.Text, casa, , , TriState.False)
            DMCc.Text = FormatNumber(DMCc.Text, casa, , , TriState.False)

            ' Input boxes are rewritten too, so the next click reads the rounded values: with casa
            ' = 2, a typed 20.1234 comes back as 20.12.
            Relacaoc.Text = FormatNumber(Relacaoc.Text, casa, , , TriState.False)
            ECc.Text = FormatNumber(ECc.Text, casa, , , TriState.False)
            ECCc.Text = FormatNumber(ECCc.Text, casa, , , TriState.False)
            Nentradasc.Text = FormatNumber(Nentradasc.Text, casa, , , TriState.False)
            Alfac.Text = FormatNumber(Alfac.Text, casa, , , TriState.False)
            DPSFc.Text = FormatNumber(DPSFc.Text, casa, , , TriState.False)
            Passoc.Text = FormatNumber(Passoc.Text, casa, , , TriState.False)
            Mfc.Text = FormatNumber(Mfc.Text, casa, , , TriState.False)
            Mnc.Text = FormatNumber(Mnc.Text, casa, , , TriState.False)

            XCOROAC.Text = FormatNumber(XCOROAC.Text, casa, , , TriState.False)
            SSOCOROAc.Text = FormatNumber(SSOCOROAc.Text, casa, , , TriState.False)
            TextBox1.Text = FormatNumber(TextBox1.Text, casa, , , TriState.False)
            TextBox2.Text = FormatNumber(TextBox2.Text, casa, , , TriState.False)

            AXAP2Fc.Text = FormatNumber(AXAP2Fc.Text, casa, , , TriState.False)
            EFSFNc.Text = FormatNumber(EFSFNc.Text, casa, , , TriState.False)


            'indica o campo que fica azul ou preto///////////////////////////////////////////////
            DESFc.ForeColor = Color.Blue
            ' Blue marks computed boxes; ECc and XCOROAC are set black because they remain inputs.
            DISFc.ForeColor = Color.Blue
            PASSOSFNC.ForeColor = Color.Blue
            PASSOSFc.ForeColor = Color.Blue
            EFSFc.ForeColor = Color.Blue
            AXAP2c.ForeColor = Color.Blue
            CUSFc.ForeColor = Color.Blue
            F1SFC.ForeColor = Color.Blue
            F2SFC.ForeColor = Color.Blue
            Passoc.ForeColor = Color.Blue
            Mfc.ForeColor = Color.Blue

            ZCOROAc.ForeColor = Color.Blue
            DMCc.ForeColor = Color.Blue
            DECOc.ForeColor = Color.Blue
            DPCOROAc.ForeColor = Color.Blue
            DICOc.ForeColor = Color.Blue
            BETACOROAc.ForeColor = Color.Blue
            PASSOCOc.ForeColor = Color.Blue
            PassoCOFc.ForeColor = Color.Blue
            SSOCOROAc.ForeColor = Color.Blue
            LUCc.ForeColor = Color.Blue
            LUSCc.ForeColor = Color.Blue
            RCc.ForeColor = Color.Blue
            ECCc.ForeColor = Color.Blue


            ECc.ForeColor = Color.Black

            AXAP2Fc.ForeColor = Color.Blue
            EFSFNc.ForeColor = Color.Blue

            'impede o usario de mudar esses campos depois do click////////////////////////////////////////
            DESFc.ReadOnly = True
            ' Only the five diameters guarded by Primcalcsf become read-only.
            DISFc.ReadOnly = True
            DECOc.ReadOnly = True
            DICOc.ReadOnly = True
            DMCc.ReadOnly = True

            XCOROAC.ForeColor = Color.Black '2sf

            '''verifica se a interferencia é negativa e nesse caso colocar o background 
            If F1SF < 0 Then
                ' Exactly zero counts as no interference and stays silver.
                F1SFC.BackColor = Color.Red
            Else
                F1SFC.BackColor = Color.Silver
            End If

            If F2SF < 0 Then
                F2SFC.BackColor = Color.Red
            Else
                F2SFC.BackColor = Color.Silver
            End If

            '***habilita o calculo do ajuste pelo retangulo///////////////////////////////////////////////////////

            If AjusteCTRL = 2 Then
                ' AjusteCTRL 2 enables Button6 and 1 disables it; any other value leaves the
                ' button as it was.
                Button6.Enabled = True
                Button6.ForeColor = Color.Black
            End If

            If AjusteCTRL = 1 Then
                Button6.Enabled = False
                Button6.ForeColor = Color.Gray
            End If

            '\\\\\\\\\\\\VERIFICAO/////////////////////////////////////////

            'verifica primeiro cálculo
            PrimeSF = 2
            ' From here on PrimeSF is 2, so the next click requires XCOROAC to be numeric and
            ' allows the Mfc override of the module.
            Button5.Enabled = True
            Button5.ForeColor = Color.Black
            Button5.Focus()
            Button3.Visible = True

            'render

            GroupBox1.Visible = True

            '************ANALIES GEOMETRICA PARA O SEM FIM**************
            'FILESAVE///////////////////////////////////////////////////
            ' *  p   *
            ' *** 1***
            ' * 2   3*
            ' *  4  **
            ' **     *
            '*  5** *
            '* 6  *8*
            '** 7 * *
            Dim Deltaleft1yi As Double
            Dim Deltaleft2xa As Double
            Dim Deltaleft3ya As Double
            Dim Deltaleft5xa As Double
            Dim Deltaleft4ya As Double
            Dim Deltaleft6xa As Double
            Dim Deltaleft3yf As Double
            Dim Deltaleft5xb As Double
            Dim Deltaleft4yf As Double
            Dim Deltaleft6xb As Double
            Dim Deltap5 As Double
            Dim Deltap6 As Double
            Dim Deltap7 As Double
            Dim Deltap8 As Double
            Dim Deltap9 As Double
            Dim Deltap10 As Double
            Dim Deltaright3y As Double
            Dim Deltaright7xfx As Double
            Dim Deltax As Double
            Dim Y As Integer
            Dim Deltameio1y As Double
            Dim Deltameio1x As Double
            Dim Deltameio2y As Double
            Dim Deltameio2x As Double
            Dim Deltameio3y As Double
            Dim Deltameio3x As Double
            Dim Deltameio4y As Double
            Dim Deltameio4x As Double
            Dim Deltameio5y As Double
            Dim Deltameio5x As Double
            Dim Deltameio6y As Double
            Dim Deltameio6x As Double
            Dim Deltameio7y As Double
            Dim Deltameio7x As Double
            Dim Deltameio8y As Double
            Dim Deltameio8x As Double
            ' Gap width is pitch minus worm thickness; since EFSF is Passo_sf/2, it is half a
            ' pitch, 6.283 in the example.
            Dim DeltaVao As Double = Passo_sf - EFSF


            'colocar pontos nas faces do dente do sem fim
            'Definindo as variaveis com nomes proporcionais aos pontos dos calculos do codigo(com base no desenho)
            Deltaleft1yi = (DESF_sf - DPSF_sf) / 2 * Tan(apfradcoroa)
            ' Flank offsets are radial height times the tangent of the apparent pressure angle:
            ' tip 4·0.3712 ≈ 1.485 for Deltaleft1yi, and root 5·0.3712 ≈ 1.856 here.
            Deltaleft2xa = (DPSF_sf - DISF_sf) / 2 * Tan(apfradcoroa)
            ' The y values are center distance minus the worm tip or root radius: 100 − 24 = 76
            ' and 100 − 15 = 85.
            Deltaleft3ya = (ECC_sf - (DESF_sf / 2))
            ' With zero clearance, the tip x is −3.142 − 1.485 = −4.627 and the root x is −3.142 +
            ' 1.856 = −1.286; the "b" variants are the same values with opposite sign.
            Deltaleft5xa = (-DeltaVao / 2) - Deltaleft1yi - (Folga_sf / 2)
            Deltaleft4ya = (ECC_sf - (DISF_sf / 2))
            Deltaleft6xa = (-DeltaVao / 2) + Deltaleft2xa - (Folga_sf / 2)

            Deltaleft3yf = (ECC_sf - (DESF_sf / 2))
            Deltaleft5xb = (DeltaVao / 2) + Deltaleft1yi + (Folga_sf / 2)
            Deltaleft4yf = (ECC_sf - (DISF_sf / 2))
            Deltaleft6xb = (DeltaVao / 2) - Deltaleft2xa + (Folga_sf / 2)

            'DEFINIÇÃO DO SEM FIM

            'DEFINICAO DOS PONTOS

            Deltap5 = Deltaleft4ya

            ' Deltap5 to Deltap10 copy existing values, so the 5th, 6th and 7th points of each
            ' copy repeat the 2nd, 4th and 3rd; only the last pair adds a new point.
            Deltap6 = Deltaleft6xa

            Deltap7 = Deltaleft4yf

            Deltap8 = Deltaleft6xb

            Deltap9 = Deltaleft3yf

            Deltap10 = Deltaleft5xb

            Deltaright3y = Deltaleft3yf

            ' Reduces to Passo_sf − Deltaleft5xb: 12.566 − 4.627 ≈ 7.939.
            Deltaright7xfx = Deltaleft5xb + (Passo_sf - (2 * Deltaleft5xb))

            'DEFINIÇÃO DO ARQUIVO PARA GRAVAÇÃO
            Using ARQUIVO_SFCO As StreamWriter = File.CreateText(caminhosf & "Matrix_SFCO.txt")
                'FACE ESQUERDA DO SEM FIM
                For Y = 0 To 4 Step 1
                    ' Each point takes two lines, y then x, with x negated and moved by whole
                    ' pitches. Y = 0..4 moves it toward negative x. File.CreateText replaces an
                    ' existing file, and WriteLine(Double) uses the current culture's decimal
                    ' separator.
                    Deltax = Passo_sf * Y


                    ARQUIVO_SFCO.WriteLine(Deltaleft3ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xa - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xa - Deltax)


                    ARQUIVO_SFCO.WriteLine(Deltaleft3yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xb - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xb - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap5)
                    ARQUIVO_SFCO.WriteLine(-Deltap6 - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap7)
                    ARQUIVO_SFCO.WriteLine(-Deltap8 - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap9)
                    ARQUIVO_SFCO.WriteLine(-Deltap10 - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaright3y)
                    ARQUIVO_SFCO.WriteLine(-Deltaright7xfx - Deltax)


                Next Y

                ' Starts at 1 so the unshifted copy is not written twice; with the loop above this
                ' gives eight copies of eight points, 64 points in this section.
                For Y = 1 To 3 Step 1
                    Deltax = Passo_sf * Y
                    ARQUIVO_SFCO.WriteLine(Deltaleft3ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xa + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xa + Deltax)


                    ARQUIVO_SFCO.WriteLine(Deltaleft3yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xb + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xb + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap5)
                    ARQUIVO_SFCO.WriteLine(-Deltap6 + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap7)
                    ARQUIVO_SFCO.WriteLine(-Deltap8 + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltap9)
                    ARQUIVO_SFCO.WriteLine(-Deltap10 + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaright3y)
                    ARQUIVO_SFCO.WriteLine(-Deltaright7xfx + Deltax)

                Next Y


                '*********PONTOS MEIO DA COROA
                Deltameio1y = ECC_sf + (DESF_sf / 2)
                ' These points sit on the far side of the worm axis (ECC + radius: 124 and 115 in
                ' the example), and their x uses EFSF with no clearance term: −3.142 − 1.485 −
                ' 6.283 ≈ −10.910.
                Deltameio1x = -EFSF / 2 - Deltaleft1yi - (Passo_sf / 2)
                Deltameio2y = ECC_sf + (DISF_sf / 2)
                Deltameio2x = -EFSF / 2 + Deltaleft2xa - (Passo_sf / 2)
                Deltameio3y = ECC_sf + (DESF_sf / 2)
                Deltameio3x = (EFSF / 2) + Deltaleft1yi - (Passo_sf / 2)
                Deltameio4y = ECC_sf + (DISF_sf / 2)
                Deltameio4x = (EFSF / 2) - Deltaleft2xa - (Passo_sf / 2)
                ' Points 5 to 7 repeat points 2, 4 and 3, as in the first section.
                Deltameio5y = Deltameio2y
                Deltameio5x = Deltameio2x
                Deltameio6y = Deltameio4y
                Deltameio6x = Deltameio4x
                Deltameio7y = Deltameio3y
                Deltameio7x = Deltameio3x
                Deltameio8y = Deltameio3y
                ' Reduces to −Deltameio3x: Deltameio3x = 3.142 + 1.485 − 6.283 ≈ −1.657, so this
                ' is about 1.657.
                Deltameio8x = Deltameio3x + (Passo_sf - (2 * ((EFSF / 2) + Deltaleft1yi)))


                ' Same layout and shifts as the first section: 64 more points.
                For Y = 0 To 4 Step 1
                    Deltax = Passo_sf * Y

                    ARQUIVO_SFCO.WriteLine(Deltameio1y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio1x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio2y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio2x - Deltax)


                    ARQUIVO_SFCO.WriteLine(Deltameio3y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio3x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio4y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio4x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio5y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio5x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio6y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio6x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio7y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio7x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio8y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio8x - Deltax)


                Next Y

                For Y = 1 To 3 Step 1
                    Deltax = Passo_sf * Y


                    ARQUIVO_SFCO.WriteLine(Deltameio1y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio1x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio2y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio2x + Deltax)


                    ARQUIVO_SFCO.WriteLine(Deltameio3y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio3x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio4y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio4x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio5y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio5x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio6y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio6x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio7y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio7x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio8y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio8x + Deltax)


                Next Y

                ' The third section pairs each of the first four near-side points with the
                ' matching far-side point, eight points per copy over the same eight shifts, which
                ' brings the file to 192 points on 384 lines.
                For Y = 0 To 4 Step 1
                    Deltax = Passo_sf * Y

                    ARQUIVO_SFCO.WriteLine(Deltaleft3ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xa - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio1y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio1x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xa - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio2y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio2x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft3yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xb - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio3y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio3x - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xb - Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio4y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio4x - Deltax)

                Next Y

                For Y = 1 To 3 Step 1
                    Deltax = Passo_sf * Y

                    ARQUIVO_SFCO.WriteLine(Deltaleft3ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xa + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio1y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio1x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4ya)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xa + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio2y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio2x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft3yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft5xb + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio3y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio3x + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltaleft4yf)
                    ARQUIVO_SFCO.WriteLine(-Deltaleft6xb + Deltax)

                    ARQUIVO_SFCO.WriteLine(Deltameio4y)
                    ARQUIVO_SFCO.WriteLine(-Deltameio4x + Deltax)

                Next Y

                ' Disposal at the end of Using also flushes and closes the writer.
                ARQUIVO_SFCO.Flush()
            End Using


            ' Reached only after the file is written; if CreateText or a write throws, the handler
            ' stops before this line and also before Button1 is disabled.
            analisegeoSF.Enabled = True

            textoSFinvalido = 1

        End If

        'os botoes ficam cinza//////////////////////////////////////////////////////////////////////////////////////////////
        Button1.ForeColor = Color.Gray
        Button1.Enabled = False

    End Sub
#End Region

End Class
