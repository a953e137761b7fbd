''' <summary>
''' Computes the tip chamfer of each wheel in a gear pair. For each wheel it derives a chamfer angle
''' from the base and tip diameters. It then finds the diameter where the chamfer starts, either
''' read from the form or found by a stepped search. From that diameter it derives SNK, the tooth
''' thickness left at the tip after chamfering. Wheel 2 repeats the wheel 1 steps with its own
''' inputs and runs only when Z2 is positive. Inputs and results are variables declared outside this
''' procedure, and the start diameters and angles are finally written back to the form's text boxes.
''' </summary>
Module Chanfro_cab_r1

    Public Sub Chanfro_cab_1()
        'Chanfro à cabeça roda 1
        Dim Angch1, Angch1rad, Angch1transv, Angch1transvrad As Double
        ' The angle is 45 degrees plus half the tip pressure angle, less SSe1/DE1. For example,
        ' DB1/DE1 = 0.5 gives acos = 60°, so Angch1 = 45 + 30 − SSe1/DE1.
        Angch1 = (45 + 0.5 * (Math.Acos(DB1 / DE1) * 180 / Math.PI) - (SSe1 / DE1))
        Angch1rad = Angch1 * Math.PI / 180
        ' Projects the angle into the transverse plane by dividing its tangent by the cosine of
        ' the helix angle; with Betarad = 0 it equals Angch1.
        Angch1transvrad = Math.Atan(Math.Tan(Angch1rad) / (Math.Cos(Betarad)))
        Angch1transv = Angch1transvrad * 180 / Math.PI
        chang1 = Angch1
        chang1transv = Angch1transv

        Dim DiFerch1, DiFerch1sr, dFerch1, DiaFerch1, divch1, tancg1A, tancg1A1, tancg1O, tanch1O_A, AsenAng1, Angbrch1, Angbrch1rad, ladoa1, ladoa2, DiaFerch1A1 As Double
        ' A value of 1 means the start diameter was entered by hand, so the search is skipped and
        ' the text box must hold text that CDbl can parse.
        If MudaCh1 = 1 Then
            Diainich1 = CDbl(My.Forms.Folha1.Diainich1c.Text)
        Else
            ' For example, SSe1 = 2 at a 60° chamfer angle gives 0.1 · 2 / 0.5 = 0.4, so the
            ' search spans DE1 − 0.8 to DE1.
            comprch1 = 0.1 * (SSe1 / (Math.Cos(Angch1rad)))
            ' The trial diameter rises by 0.0001 per pass, up to 2·comprch1/0.0001 passes (8000 in
            ' the example above).
            For DiFerch1 = DE1 - 2 * comprch1 To DE1 Step 0.0001
                tancg1A = ((4 * X1 * Math.Tan(Alfarad)) + Math.PI) / (2 * Z1) + evoapf
                tancg1A1 = Math.Tan(Math.Acos(DB1 / DiFerch1)) - Math.Acos((DB1) / DiFerch1)
                ' The half-thickness angle at the trial diameter is the X1-shifted angle plus
                ' evoapf, less the involute (tan a − a) at that diameter.
                tancg1O = tancg1A - tancg1A1
                AsenAng1 = DiFerch1 * Math.Sin(tancg1O) - (2 * comprch1 * Math.Sin(Angch1rad))
                tanch1O_A = AsenAng1 / 4
                Angbrch1 = Math.Asin(tanch1O_A * DE1 * Math.PI / 180)
                Angbrch1rad = Angbrch1

                ladoa1 = Math.Pow(comprch1, 2) * 4
                ladoa2 = Math.Pow(DE1, 2)
                ' Applies the law of cosines to a triangle with sides 2·comprch1 and DE1 and
                ' included angle Angch1rad + Angbrch1rad; its square root is the diameter this
                ' geometry implies.
                DiaFerch1A1 = (ladoa1 + ladoa2) - (4 * comprch1 * DE1 * Math.Cos(Angch1rad + Angbrch1rad))
                DiaFerch1 = Math.Sqrt(DiaFerch1A1)
                dFerch1 = DiaFerch1 - DiFerch1
                ' Stops at the first trial diameter whose implied diameter exceeds it by less than
                ' 0.0001; that trial value becomes Diainich1.
                If dFerch1 < 0.0001 Then Exit For
            Next

            Diainich1 = DiFerch1
        End If

        Dim DiFerch1sr1, dFerch1sr1, DiaFerch1sr, Betatrad1, alfatrad1, dsomaNK, divch1sr1, ubeta, Betatrad As Double

        ' Pressure angle at the chamfer start diameter, whose involute tan(a) − a follows.
        DiFerch1sr = Math.Acos(DB1 / Diainich1)
        DiFerch1sr1 = DiFerch1sr * 180 / Math.PI
        dFerch1sr1 = Math.Tan(DiFerch1sr) - DiFerch1sr

        ' Half tooth-thickness angle at the start diameter, built from SSo1/(Mn·Z1) plus evoapf,
        ' less the involute there.
        divch1sr1 = ((SSo1 / (Mn * Z1)) + evoapf - dFerch1sr1)

        ' The cosine of the transverse chamfer angle plus the half-thickness angle scales DE1 down
        ' to DiaFerch1sr. The acos on the following lines recovers that summed angle while it
        ' stays between 0 and π.
        ubeta = Math.Cos(Angch1transvrad + divch1sr1)

        DiaFerch1sr = DE1 * ubeta

        Betatrad1 = Math.Acos(DiaFerch1sr / DE1)
        Betatrad = Betatrad1 * 180 / Math.PI
        alfatrad1 = Math.Tan(Betatrad1) - Betatrad1

        Dim alfatrad, DiFerchsrz1, dFerch1srz1, DiaFerch1srz1, DiaFerch1srz1g, DE22 As Double

        DiFerchsrz1 = Math.Acos(DiaFerch1sr / Diainich1)
        DiaFerch1srz1g = DiFerchsrz1 * 180 / Math.PI
        dFerch1srz1 = Math.Tan(DiFerchsrz1) - DiFerchsrz1

        ' The angle sum is multiplied by DE1·cos(Betarad), so a helical wheel's result is reduced
        ' by its helix angle.
        SNK1 = (DE1 * Math.Cos(Betarad)) * (divch1sr1 + dFerch1srz1 - alfatrad1)

        ' The second wheel is calculated only when it has teeth. Otherwise Diainich2 and chang2
        ' are set to zero before being written out below.
        If Z2 > 0 Then
            'Chanfro à cabeça roda2

            Dim Angch2, Angch2rad, Angch2transv, Angch2transvrad As Double
            Angch2 = (45 + 0.5 * (Math.Acos(DB2 / DE2) * 180 / Math.PI) - (SSe2 / DE2))
            Angch2rad = Angch2 * Math.PI / 180
            Angch2transvrad = Math.Atan(Math.Tan(Angch2rad) / (Math.Cos(Betarad)))
            Angch2transv = Angch2transvrad * 180 / Math.PI
            chang2 = Angch2
            chang2transv = Angch2transv
            Dim DiFerch2, DiFerch2sr, dFerch2, DiaFerch2, divch2, tancg2A, tancg2A1, tancg2O, tanch2O_A, AsenAng2, Angbrch2, Angbrch2rad, ladob1, ladob2, DiFerch2A2 As Double
            If MudaCh2 = 1 Then
                Diainich2 = CDbl(My.Forms.Folha1.Diainich2c.Text)
            Else
                comprch2 = 0.1 * (SSe2 / (Math.Cos(Angch2rad)))
                ' Runs the same stepped search as wheel 1, driven by DE2, comprch2, X2 and Z2.
                For DiFerch2 = DE2 - 2 * comprch2 To DE2 Step 0.0001
                    tancg2A = ((4 * X2 * Math.Tan(Alfarad)) + Math.PI) / (2 * Z2) + evoapf
                    tancg2A1 = Math.Tan(Math.Acos(DB2 / DiFerch2)) - Math.Acos((DB2) / DiFerch2)
                    tancg2O = tancg2A - tancg2A1
                    AsenAng2 = DiFerch2 * Math.Sin(tancg2O) - (2 * comprch2 * Math.Sin(Angch2rad))
                    tanch2O_A = AsenAng2 / 4
                    Angbrch2 = Math.Asin(tanch2O_A * DE2 * Math.PI / 180)
                    Angbrch2rad = Angbrch2
                    ladob1 = Math.Pow(comprch2, 2) * 4
                    ladob2 = Math.Pow(DE2, 2)
                    DiFerch2A2 = (ladob1 + ladob2) - (4 * comprch2 * DE2 * Math.Cos(Angch2rad + Angbrch2rad))
                    DiaFerch2 = Math.Sqrt(DiFerch2A2)
                    dFerch2 = DiaFerch2 - DiFerch2
                    If dFerch2 < 0.0001 Then Exit For
                Next
                Diainich2 = DiFerch2
            End If

            Dim DiFerch2sr1, dFerch2sr1, DiaFerch2sr, Betatrad2, alfatrad2, divch2sr1 As Double

            DiFerch2sr = Math.Acos(DB2 / Diainich2)
            DiFerch2sr1 = DiFerch2sr * 180 / Math.PI
            dFerch2sr1 = Math.Tan(DiFerch2sr) - DiFerch2sr

            divch2sr1 = ((SSo2 / (Mn * Z2)) + evoapf - dFerch2sr1)

            Dim ubeta2 As Double
            ubeta2 = Math.Cos(Angch2transvrad + divch2sr1)

            DiaFerch2sr = DE2 * ubeta2


            Betatrad2 = Math.Acos(DiaFerch2sr / DE2)
            ' The local Betatrad is overwritten here with wheel 2's value.
            Betatrad = Betatrad2 * 180 / Math.PI
            alfatrad2 = Math.Tan(Betatrad2) - Betatrad2
            Dim alfatrad3, DiFerchsrz2, dFerch2srz2, DiaFerch2srz2, DiaFerch2srz2g As Double

            DiFerchsrz2 = Math.Acos(DiaFerch2sr / Diainich2)
            DiaFerch2srz2g = DiFerchsrz2 * 180 / Math.PI
            dFerch2srz2 = Math.Tan(DiFerchsrz2) - DiFerchsrz2

            SNK2 = (DE2 * Math.Cos(Betarad)) * (divch2sr1 + dFerch2srz2 - alfatrad2)

        Else
            Diainich2 = 0
            chang2 = 0
        End If

        '===========END OF CHAMFER CABEÇA RODA 2============================================================================


        My.Forms.Folha1.Diainich1c.Text = FormatNumber(Diainich1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' Shows the zero from the Else branch when Z2 is not positive. The last argument turns off
        ' digit grouping, so a value later read back by CDbl contains no group separators.
        My.Forms.Folha1.Diainich2c.Text = FormatNumber(Diainich2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        My.Forms.Folha1.chang1c.Text = FormatNumber(chang1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        My.Forms.Folha1.chang2c.Text = FormatNumber(chang2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
    End Sub
End Module
