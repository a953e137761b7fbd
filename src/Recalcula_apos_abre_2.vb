''' <summary>
''' Reads gear input factors from the folha1 text boxes into shared variables, then computes pitch,
''' shifted, tip, root and base diameters, the transverse pressure angle, the working centre
''' distance and tooth thicknesses, writing each result back to the form. The working pressure angle
''' comes from NewtonRaphson_1, which reads ENVSM and leaves its result in CENCSM, so ENVSM must be
''' set before that call. The follow-up routines for measurements, chamfer, contact ratio and flank
''' points run only after all these shared values exist. At the end the buttons switch so that only
''' Ajustar remains active.
''' </summary>
Module Recalcula_apos_abre_2
    Public Sub recalc_apos_abre_2()
        Dim cas1 As System.Int32
        Dim cas2 As System.Double


        cas2 = 0.1
        ' InStr gives the comma's position or 0, so Sign turns cas1 into 1 when the current
        ' culture formats 0.1 with a comma decimal separator, else 0.
        cas1 = Math.Sign(InStr(Format(cas2, "0.0"), ",", CompareMethod.Binary))

        'ATUALIZA AD1
        AD1 = folha1.AD1c.Text
        'ATUALIZA AD2
        AD2 = folha1.AD2c.Text
        'ATUALIZA FPD
        FPD = folha1.FPDc.Text
        'ATUALIZA FPD2
        FPD2 = folha1.FPD2c.Text
        'ATUALIZA FE1
        FE1 = folha1.FE1c.Text
        'ATUALIZA FE2
        FE2 = folha1.FE2c.Text
        'ATUALIZA FRP
        FRP = folha1.FRPc.Text
        'ATUALIZA DIVISORES DO ÂMBITO
        DivF = folha1.DivFc.Text
        ' With primecalc at 0 the pin measurement and tooth-count inputs are ignored and zeroed
        ' rather than read from the form.
        If primecalc = 0 Then
            Dpino1 = 0
            Dpino2 = 0
            NZ1 = 0
            NZ2 = 0

        Else
            'ATUALIZA MEDIDA SOBRE PINOS
            Dpino1 = folha1.Dpino1c.Text
            Dpino2 = folha1.Dpino2c.Text
            'ATUALIZA Nº DENTES COM RK
            NZ1 = folha1.NZ1c.Text
            NZ2 = folha1.NZ2c.Text
        End If
        'ATUALIZAÇÃO DA TRANSMISSÃO NORMALIZADA
        If folha1.TransNormc.Checked = False Then
            ' The flag is inverted relative to the checkbox: unchecked gives 1, checked gives 0.
            TransNorm = 1
        Else
            TransNorm = 0
        End If


        ' Only visibility of gear 2's fields changes here; gear 2 values are still computed and
        ' written below.
        If folha1.Roda2sim.Checked = False Then
            folha1.DE2c.Visible = False
            folha1.DP2c.Visible = False
            folha1.DI2c.Visible = False
            folha1.SSo2c.Visible = False
            folha1.SSe2c.Visible = False
            folha1.DB2c.Visible = False
            folha1.RP2c.Visible = False
            folha1.Dpino2c.Visible = False
            folha1.MM2c.Visible = False
            folha1.NZ2c.Visible = False
            folha1.W2c.Visible = False
            folha1.X2c.Visible = False
            folha1.DPdeslo2c.Visible = False

        Else
            'ALTERAÇÃO DE VISIBILIDADE
            folha1.DE2c.Visible = True
            folha1.DP2c.Visible = True
            folha1.DI2c.Visible = True
            folha1.SSo2c.Visible = True
            folha1.SSe2c.Visible = True
            folha1.DB2c.Visible = True
            folha1.RP2c.Visible = True
            folha1.Dpino2c.Visible = True
            folha1.MM2c.Visible = True
            folha1.NZ2c.Visible = True
            folha1.W2c.Visible = True
            folha1.X2c.Visible = True
            folha1.DPdeslo2c.Visible = True
        End If
        ' The tip and root diameter boxes are forced read-only and blue on every run, since their
        ' Text is overwritten from calculation below.
        folha1.DE1c.ReadOnly = True
        folha1.DI1c.ReadOnly = True

        folha1.DE1c.ForeColor = Color.Blue
        folha1.DI1c.ForeColor = Color.Blue


        folha1.DE2c.ReadOnly = True
        folha1.DI2c.ReadOnly = True

        folha1.DE2c.ForeColor = Color.Blue
        folha1.DI2c.ForeColor = Color.Blue

        ' evoalfa is the involute function tan a − a; Alfa = 20 gives 0.349066 rad and about
        ' 0.014904.
        Alfarad = Alfa * Math.PI / 180
        Betarad = Beta * Math.PI / 180

        evoalfa = (Math.Tan(Alfarad)) - Alfarad
        If Beta = 0 Then Helicoidal = 0 Else Helicoidal = 1

        ' Pitch diameter is Mn·Z / cos β; Mn = 2, Z1 = 20, Beta = 0 gives 40.
        DP1 = Mn * Z1 / (Math.Cos(Betarad))
        DP2 = Mn * Z2 / (Math.Cos(Betarad))

        ' casa sets the decimal places; the last TriState.False turns off digit grouping.
        folha1.DP1c.Text = FormatNumber(DP1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.DP2c.Text = FormatNumber(DP2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        ' This centre distance is shown only until ECReal replaces it further down. An internal
        ' gear 1 (Internayes = 2) holds gear 2 inside it, so the radii subtract.
        If Internayes = 2 Then Ec = (DP1 - DP2) / 2 Else Ec = (DP2 + DP1) / 2
        folha1.ECc.Text = FormatNumber(Ec, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        ' Profile shift adds 2·X·Mn, so X1 = 0.5 and Mn = 2 add 2 to the pitch diameter.
        DPdeslo1 = DP1 + (2 * X1 * Mn)
        DPdeslo2 = DP2 + (2 * X2 * Mn)

        folha1.DPdeslo1c.Text = FormatNumber(DPdeslo1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.DPdeslo2c.Text = FormatNumber(DPdeslo2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        ' With Beta = 0 the tangent is 0 and Double division yields Infinity rather than an
        ' exception.
        passohel1 = DP1 * Math.PI / Math.Tan(Betarad)
        passohel2 = DP2 * Math.PI / Math.Tan(Betarad)

        ' mudaDE1 = 1 keeps the value in DE1g; otherwise DPdeslo1 = 42, Mn = 2, AD1 = 1 gives 46.
        If mudaDE1 = 1 Then DE1 = DE1g Else DE1 = DPdeslo1 + (2 * Mn * AD1)

        If mudaDE2 = 1 Then DE2 = DE2g Else DE2 = DPdeslo2 + (2 * Mn * AD2)
        folha1.DE1c.Text = FormatNumber(DE1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.DE2c.Text = FormatNumber(DE2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        ' Root diameter derives from DE, so an overridden DE also shifts DI; DE1 = 46, Mn = 2, AD1
        ' = 1, FPD = 1.25 gives 46 − 2·4.5 = 37.
        If mudaDI1 = 1 Then DI1 = DI1g Else DI1 = (DE1 - 2 * ((Mn * AD1) + (Mn * FPD)))
        If mudaDI2 = 1 Then DI2 = DI2g Else DI2 = (DE2 - 2 * ((Mn * AD2) + (Mn * FPD2)))

        folha1.DI1c.Text = FormatNumber(DI1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.DI2c.Text = FormatNumber(DI2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        RP1 = Mn * FRP
        RP2 = Mn * FRP

        folha1.RP1c.Text = FormatNumber(RP1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.RP2c.Text = FormatNumber(RP2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)


        ' Transverse pressure angle is atan(tan α / cos β); with Beta = 0 it equals Alfa.
        apfrad = Math.Atan((Math.Tan(Alfarad)) / (Math.Cos(Betarad)))
        apf = ((apfrad * 180) / Math.PI)
        folha1.apfc.Text = FormatNumber(apf, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        evoapf = (Math.Tan(apfrad)) - apfrad

        Dim valor As System.Double
        ' Involute of the working angle is inv(αt) + 2·tan α·(X1 + X2)/(Z1 + Z2); with X1 + X2 = 0
        ' it equals evoapf, so ECReal below ends up equal to Ec.
        valor = evoapf + 2 * Math.Tan(Alfarad) * (X1 + X2) / (Z1 + Z2)
        ENVSM = valor

        ' CENCSM is read back and used as radians by Math.Cos.
        newtonRaph_V1.NewtonRaphson_1()
        Dim valor2 As System.Double
        valor2 = CENCSM

        ' Working centre distance is Ec·cos αt / cos αw and replaces the Ec shown earlier.
        ECReal = Ec * Math.Cos(apfrad) / Math.Cos(valor2)
        folha1.ECc.Text = FormatNumber(ECReal, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        passo = Mn * Math.PI
        folha1.passoc.Text = FormatNumber(passo, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' MNf is the transverse module; passofc shows the transverse pitch, π·MNf.
        MNf = Mn / (Math.Cos(Betarad))
        folha1.MFc.Text = FormatNumber(MNf, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.passofc.Text = FormatNumber(MNf * Math.PI, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)


        ' Base diameter is the pitch diameter times cos αt.
        DB1 = DP1 * (Math.Cos(apfrad))
        DB2 = DP2 * (Math.Cos(apfrad))

        folha1.DB1c.Text = FormatNumber(DB1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.DB2c.Text = FormatNumber(DB2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        ' Tooth thickness on the pitch circle is Mn·(π/2 + 2·X·tan α), π for Mn = 2 and X = 0; the
        ' form shows it minus FE, while SSo1t keeps the unreduced value.
        SSo1 = Mn * ((Math.PI / 2) + (2 * X1 * (Math.Tan(Alfarad))))
        SSo2 = Mn * ((Math.PI / 2) + (2 * X2 * (Math.Tan(Alfarad))))

        folha1.SSo1c.Text = FormatNumber(SSo1 - FE1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        folha1.SSo2c.Text = FormatNumber(SSo2 - FE2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)


        SSo1t = SSo1
        SSo2t = SSo2


        Dim ang1 As System.Double
        Dim ang2 As System.Double
        Dim evoang1 As System.Double
        Dim evoang2 As System.Double

        ' DB/DE is the cosine of the tip pressure angle; a base diameter larger than the tip makes
        ' Acos return NaN.
        ang1 = DB1 / DE1
        ang2 = DB2 / DE2

        evoang1 = Math.Acos(ang1)
        evoang2 = Math.Acos(ang2)

        'evo ang1 e ang2 sem criar mais variaveis

        evoang1 = Math.Tan(evoang1) - evoang1
        evoang2 = Math.Tan(evoang2) - evoang2

        Dim bet1coroa As System.Double
        Dim bet2coroa As System.Double
        Dim evobeta1coroa As System.Double
        Dim evobeta2coroa As System.Double

        ' Helix angle at the tip scales tan β by DE/DP.
        bet1coroa = Math.Atan(Math.Tan(Betarad) * (DE1 / DP1))
        bet2coroa = Math.Atan(Math.Tan(Betarad) * (DE2 / DP2))

        evobeta1coroa = Math.Tan(bet1coroa) - bet1coroa
        evobeta2coroa = Math.Tan(bet2coroa) - bet2coroa


        'Penso que é extrapolacao do non circular

        Dim DPAC1 As System.Double
        Dim DPAC2 As System.Double

        ' Half the angular tooth thickness at the tip: (π + 4·X·tan α)/(2·Z) + inv αt − inv αa.
        DPAC1 = ((Math.PI + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2)) + evoapf - evoang1
        DPAC2 = ((Math.PI + (4 * X2 * Math.Tan(Alfarad))) / (Z2 * 2)) + evoapf - evoang2

        ' With Beta = 0 the cosines are 1, so this reduces to DE·sin(DPAC).
        SSe1 = DE1 * (Math.Sin((DPAC1) * Math.Pow(Math.Cos(bet1coroa), 3)) / Math.Pow(Math.Cos(bet1coroa), 2))
        SSe2 = DE2 * (Math.Sin((DPAC2) * Math.Pow(Math.Cos(bet2coroa), 3)) / Math.Pow(Math.Cos(bet2coroa), 2))

        ' These two calls leave digit grouping at the default, unlike the other outputs.
        folha1.SSe1c.Text = FormatNumber(SSe1 - FE1, casa)
        folha1.SSe2c.Text = FormatNumber(SSe2 - FE2, casa)

        'grava/chama a visualizacao cotas de trabalho
        Recal_sobre_dentes_1.RECALSOBREDENTES1()
        ' These routines run after every shared value above has been set.
        Recal_Sobre_pinos_2.RESOBREPINOS2()
        Chanfro_cab_r1.Chanfro_cab_1()
        Grau_recobr_r1.Grau_recobr_1()
        Pontos_flanco_2.ptos_flanco_2()

        ' The errdb flags are cleared on each recalculation.
        errdb1 = 0
        errdb2 = 0
        'os ajuste wzao estão activos e devem ser desativados
        folha1.Calcular.ForeColor = Color.Silver
        ' Calcular and Recalcular are hidden and Ajustar is shown and given focus, which leaves
        ' adjustment as the next step.
        folha1.Calcular.Enabled = False
        folha1.Calcular.Visible = False
        folha1.Button5.ForeColor = Color.Black
        folha1.Recalcular.Visible = False
        folha1.Ajustar.Visible = True
        folha1.Ajustar.Focus()

    End Sub

End Module
