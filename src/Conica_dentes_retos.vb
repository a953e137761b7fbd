''' <summary>
''' Computes two products, two complementary angles, two distances and two radii from numbers typed
''' into the form, then writes them back as formatted text. On load the form takes the shared
''' fundocolor background. Each Calcular click reads the inputs and shows the results rounded to
''' casa decimals.
''' </summary>
Public Class Conica_dentes_retos
    Private Sub Conica_dentes_retos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = fundocolor
    End Sub


    Private Sub Calcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Calcular.Click

        Dim Alfa1, Beta1, Alfa2, Beta2, x1, x2, CompZanchfro, CompZbiselado As Double
        Dim Dist1, Dist2 As Double
        Dim Alfa1R, Alfa2R As Double
        Dim Rc1, Rc2 As Double
        Dim Svariavel1, Svariavel2, DP1, DP2 As Double
        Dim Alfa1R1, Alfa2R1 As Double


        'Leituras de dados ja calculados
        Alfa1 = CDbl(MNCDRc.Text)
        ' CDbl throws on empty or non-numeric text. Only the first three values read here feed the
        ' calculations below.
        Alfa2 = CDbl(Z1CDRc.Text)
        Beta1 = CDbl(Z2CDRc.Text)
        Beta2 = CDbl(AlfaCDRc.Text)
        CompZanchfro = CDbl(BetaCDRc.Text)
        CompZbiselado = CDbl(X1CDRc.Text)
        x1 = CDbl(X2CDRc.Text)
        x2 = CDbl(ComprCDRc.Text)


        DP1 = (Alfa1 * Alfa2)
        DP2 = (Alfa1 * Beta1)

        ' The two angles always sum to 90°. A zero divisor makes Atan return ±90°, and 0/0 gives
        ' NaN.
        Alfa1R1 = Math.Atan(Alfa2 / Beta1)
        Alfa2R1 = (Math.Atan(Beta1 / Alfa2))
        ' Cos of the complement equals Sin of the angle. With inputs 2, 20 and 40: DP1 = 40, angle
        ' = 26.565°, and 20/0.4472 gives 44.72, which matches Svariavel2.
        Svariavel1 = (DP1 / 2) / Math.Cos((Math.PI / 2) - Alfa1R1)
        Svariavel2 = (DP2 / 2) / Math.Cos((Math.PI / 2) - Alfa2R1)

        ' Sin of the complement equals Cos, so the same example gives Rc1 = 22.36 and Rc2 = 89.44.
        Rc1 = (DP1 / 2) / Math.Sin((Math.PI / 2) - Alfa1R1)
        Rc2 = (DP2 / 2) / Math.Sin((Math.PI / 2) - Alfa2R1)

        'apresentação------------------------------------------------------------------

        DP1CDRc.Text = FormatNumber(DP1, casa, , , TriState.False)
        DP2CDRc.Text = FormatNumber(DP2, casa, , , TriState.False)
        ' Radians are converted to degrees only for display.
        Ang1CDRc.Text = FormatNumber(Alfa1R1 * 180 / Math.PI, casa, , , TriState.False)
        Ang2CDRc.Text = FormatNumber(Alfa2R1 * 180 / Math.PI, casa, , , TriState.False)
        Dist1CDRc.Text = FormatNumber(Svariavel1, casa, , , TriState.False)
        Dist2CDRc.Text = FormatNumber(Svariavel2, casa, , , TriState.False)
        Rc1CDRc.Text = FormatNumber(Rc1, casa, , , TriState.False)
        Rc2CDRc.Text = FormatNumber(Rc2, casa, , , TriState.False)

    End Sub
End Class
