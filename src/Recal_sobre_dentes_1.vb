Module Recal_sobre_dentes_1
    Public Sub RECALSOBREDENTES1()
        'calcula numero de dentes a medir e medida sobre dentes Z1 e Z2
        'mudanz=1 indica que o número de dentes é um valor lido por isso não
        '      é recalculado
        If mudanz1 = 1 Then
            NZ1 = Folha1.NZ1c.Text
        Else
            NZ1 = Dentes_medir(Z1)
        End If
        If mudanz2 = 1 Then
            NZ2 = Folha1.NZ2c.Text
        Else
            NZ2 = Dentes_medir(Z2)
        End If

        'W = mn.cos(alfa).((k - 0,5).pi + z.ev(alfat)) + 2.x.mn.sen(alfa), menos a folga no dente
        W1 = Mn * Math.Cos(Alfarad) * ((NZ1 - 0.5) * Math.PI + Z1 * evoapf) + 2 * X1 * Mn * Math.Sin(Alfarad) - FE1 * Math.Cos(Alfarad)
        W2 = Mn * Math.Cos(Alfarad) * ((NZ2 - 0.5) * Math.PI + Z2 * evoapf) + 2 * X2 * Mn * Math.Sin(Alfarad) - FE2 * Math.Cos(Alfarad)

        Folha1.NZ1c.Text = NZ1
        Folha1.NZ2c.Text = NZ2
        Folha1.W1c.Text = FormatNumber(W1, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        Folha1.W2c.Text = FormatNumber(W2, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
    End Sub

    'mesma regra de Dentes_a_medir: alfa.z/180 + 1/2, arredondado
    Private Function Dentes_medir(ByVal Z As Double) As Double
        Dim m As Single = Alfa * Z / 180 + 1 / 2
        If (m - Int(m)) >= 1 / 2 Then
            Return Int(m) + 1
        Else
            Return Int(m)
        End If
    End Function
End Module
