''' <summary>
''' Computes pin diameters and measurement-over-pins values for the gears counted by Z1 and Z2, and
''' shows them on Folha1. Each pin diameter is read back from its text box when its mudapino flag is
''' 1; otherwise it is derived from tooth count, shift and angles and written to that box. Each pin
''' diameter then feeds a value stored in ENVSM before newtonRaph_V1.NewtonRaphson_1 is called. The
''' CENCSM value read after the call is the angle used in the MM formula, so ENVSM must be set
''' before every call and CENCSM copied straight after. When Internayes is 2 the first gear uses its
''' own pin and MM1 formulas.
''' </summary>
Module Recal_Sobre_pinos_2
    Public Sub RESOBREPINOS2()
        'calcula diametro sobre pinos Z1 e Z2
        'mudapino=1 indica que j é um valor lido por isso não
        '      é recalculado
        If mudapino1 = 1 Then
            ' Assigning text to a Double converts it implicitly, so the box must hold a number in
            ' the current culture's format.
            Dpino1 = Folha1.Dpino1c.Text
        Else

            'Determinacao do angulo da rampa de alivio
            Dim a1, a2, a3, a4 As Double
            ' a1 to a5 are scratch values; a1 is Z1 scaled by the evoapf/evoalfa ratio, not the
            ' plain tooth count.
            a1 = Z1 * (evoapf / evoalfa)
            a2 = System.Math.Atan(((Z1 + 2 * X1 * System.Math.Cos(Beta * System.Math.PI / 180)) / Z1) * System.Math.Tan(Beta * System.Math.PI / 180))
            a3 = System.Math.Acos((System.Math.Cos(Alfa * System.Math.PI / 180) * System.Math.Cos(Beta * System.Math.PI / 180)) / (System.Math.Cos(a2) * (1 + 2 * (X1 / Z1) * System.Math.Cos(Beta * System.Math.PI / 180))))
            a4 = (a1 / System.Math.PI) * (System.Math.Tan(a3) - 2 * (X1 / a1) * System.Math.Tan(Alfa * System.Math.PI / 180) - evoalfa) + 0.5
            Dim a5 As Double
            ' a5 comes out in degrees and is turned back into radians in the next statement.
            a5 = 180 * (a4 / a1)

            ' Pin diameter is the a1·Mn·cos(Alfa) term times the difference of the two tangents.
            Dpino1 = a1 * Mn * System.Math.Cos(Alfa * System.Math.PI / 180) *
                (System.Math.Tan(a5 * System.Math.PI / 180) - System.Math.Tan(a3))
            'dentes internos do tipo ayes
            If Internayes = 2 Then
                ' This replaces the Dpino1 just computed, with a1 = Z1 / cos³(Betarad); e.g. Z1 =
                ' 20 at 30° gives about 30.8.
                a1 = Z1 / (System.Math.Cos(Betarad) ^ 3)
                a2 = (System.Math.PI / (2 * a1)) - evoalfa - ((2 * X1 * System.Math.Tan(Alfarad)) / a1)
                a3 = System.Math.Acos((a1 * Mn * System.Math.Cos(Alfarad)) / ((a1 + 2 * X1) * Mn))
                a4 = System.Math.Tan(a3) + a2
                a5 = System.Math.Tan(a4) - a4
                Dpino1 = a1 * Mn * System.Math.Cos(Alfarad) * (a5 + a2)
            End If
            ' Written unformatted here; the formatted value replaces it at the end.
            Folha1.Dpino1c.Text = Dpino1
        End If

        If mudapino2 = 1 Then
            Dpino2 = Folha1.Dpino2c.Text
        Else
            'Determinacao do angulo da rampa de alivio
            Dim a1, a2, a3, a4 As Double
            ' Same steps as for Z1 using Z2 and X2, with no Internayes branch for this gear.
            a1 = Z2 * (evoapf / evoalfa)
            a2 = System.Math.Atan(((Z2 + 2 * X2 * System.Math.Cos(Beta * System.Math.PI / 180)) / Z2) * System.Math.Tan(Beta * System.Math.PI / 180))
            a3 = System.Math.Acos((System.Math.Cos(Alfa * System.Math.PI / 180) * System.Math.Cos(Beta * System.Math.PI / 180)) / (System.Math.Cos(a2) * (1 + 2 * (X2 / Z2) * System.Math.Cos(Beta * System.Math.PI / 180))))
            a4 = (a1 / System.Math.PI) * (System.Math.Tan(a3) - 2 * (X2 / a1) * System.Math.Tan(Alfa * System.Math.PI / 180) - evoalfa) + 0.5
            Dim a5 As Double
            a5 = 180 * (a4 / a1)

            Dpino2 = a1 * Mn * System.Math.Cos(Alfa * System.Math.PI / 180) *
                (System.Math.Tan(a5 * System.Math.PI / 180) - System.Math.Tan(a3))

            Folha1.Dpino2c.Text = Dpino2
        End If

        'calcula MM1
        Dim ENVSM1 As Double
        Dim ENVSM2 As Double
        ' Uses Dpino1 from whichever branch ran above, so the pin-diameter step must come first.
        ENVSM1 = evoapf + (Dpino1 / (Mn * Z1 * System.Math.Cos(Alfarad))) + (SSo1 / (Mn * Z1)) - (System.Math.PI / Z1)

        ENVSM = ENVSM1
        ' The call works through shared variables: ENVSM is set just before it and CENCSM is read
        ' just after, before the next call overwrites it.
        newtonRaph_V1.NewtonRaphson_1()
        Dim cencsm1 As Double
        cencsm1 = CENCSM
        Dim COS1 As Double
        ' Even tooth count gives factor 1.0; odd, e.g. Z1 = 15, gives cos(90°/15) = cos 6° ≈
        ' 0.9945.
        If Z1 / 2 = Int(Z1 / 2) Then
            COS1 = 1.0
        Else
            COS1 = System.Math.Cos(((90 / Z1) * System.Math.PI) / 180)
        End If
        ' Mn·Z1/cos(Betarad) scaled by cos(apfrad)/cos(cencsm1) and the parity factor, plus the
        ' pin diameter.
        MM1 = (((Mn * Z1) / System.Math.Cos(Betarad)) * (System.Math.Cos(apfrad) / System.Math.Cos(cencsm1)) * COS1) + Dpino1
        If FE1 <> 0 Then
            ' A nonzero FE1 lowers MM1 by FE1·cos(Betarad)/sin(cencsm1), scaled by the same parity
            ' factor.
            MM1 = MM1 - (FE1 * System.Math.Cos(Betarad) / System.Math.Sin(cencsm1)) * COS1
        End If

        'calcula MM1  para dentes do tipo ayes
        If Internayes = 2 Then
            ' Replaces the MM1 computed above, using an angle derived from DP1, DB1 and Betarad
            ' and a second solver call.
            Dim ARG_0, ANG_COT, ALFANC_COT, SSAND_COTOPP, ACO_2a, DBANDCOT As Double
            ARG_0 = DP1 * Math.PI / Math.Tan(Betarad)
            ANG_COT = Math.Atan(DB1 * Math.PI / ARG_0)
            SSAND_COTOPP = Dpino1 / Math.Cos(ANG_COT)
            ACO_2a = SSo1t / (Mn * Z1)
            DBANDCOT = SSAND_COTOPP / DB1
            ENVSM1 = ACO_2a + evoapf - DBANDCOT
            ENVSM = ENVSM1
            newtonRaph_V1.NewtonRaphson_1()
            ALFANC_COT = CENCSM
            Dim DBAND As Double
            DBAND = DB1 / Math.Cos(ALFANC_COT)
            If Z1 / 2 = Int(Z1 / 2) Then
                COS1 = 1.0
            Else
                COS1 = System.Math.Cos(((90 / Z1) * System.Math.PI) / 180)
            End If
            ' Here the pin diameter is subtracted rather than added, and a nonzero FE1 is added
            ' rather than subtracted.
            MM1 = (DBAND * COS1) - Dpino1
            If FE1 <> 0 Then
                MM1 = MM1 + (FE1 * System.Math.Cos(Betarad) / System.Math.Sin(cencsm1)) * COS1
            End If

        End If


        'calcula MM2
        If Z2 > 0 Then
            ' Runs only when Z2 is positive; otherwise MM2 keeps whatever value it held and is
            ' still displayed below.
            ENVSM2 = evoapf + (Dpino2 / (Mn * Z2 * System.Math.Cos(Alfarad))) + (SSo2 / (Mn * Z2)) - (System.Math.PI / Z2)
            ENVSM = ENVSM2
            newtonRaph_V1.NewtonRaphson_1()
            Dim cencsm2 As Double
            cencsm2 = CENCSM
            Dim COS2 As Double
            If Z2 / 2 = Int(Z2 / 2) Then
                COS2 = 1.0
            Else
                COS2 = System.Math.Cos(((90 / Z2) * System.Math.PI) / 180)
            End If
            MM2 = (((Mn * Z2) / System.Math.Cos(Betarad)) * (System.Math.Cos(apfrad) / System.Math.Cos(cencsm2)) * COS2) + Dpino2
            If FE2 <> 0 Then
                MM2 = MM2 - (FE2 * System.Math.Cos(Betarad) / System.Math.Sin(cencsm2)) * COS2
            End If
        End If

        ' casa sets the decimal places; TriState.False turns off digit grouping.
        Folha1.MM1c.Text = FormatNumber(MM1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Folha1.MM2c.Text = FormatNumber(MM2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Folha1.Dpino1c.Text = FormatNumber(Dpino1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Folha1.Dpino2c.Text = FormatNumber(Dpino2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

    End Sub
End Module
