''' <summary>
''' Rotates the shared point (x1a0, y1a0) about the origin by angrot degrees, keeping its distance,
''' and stores the result in (x1af, y1af).
''' </summary>
Module Rotacionar_pontos_v1
    Public Sub Gira_pontos_1()

        Dim dist, rotred, ang As Double
        angrot = angrot * Math.PI / 180

        dist = Math.Sqrt((x1a0 ^ 2) + (y1a0 ^ 2))
        ang = If(x1a0 = 0 And y1a0 = 0, 0, Math.Atan(y1a0 / x1a0))

        If x1a0 >= 0 And y1a0 >= 0 Then rotred = ang + angrot
        ' Atan only returns -π/2 to π/2, so negative x needs π added: (-1, 1) gives -π/4 + π =
        ' 3π/4.
        If x1a0 < 0 And y1a0 >= 0 Then rotred = ang + Math.PI + angrot
        If x1a0 < 0 And y1a0 < 0 Then rotred = ang + Math.PI + angrot
        If x1a0 >= 0 And y1a0 < 0 Then rotred = ang + angrot

        x1af = Math.Cos(rotred) * dist
        y1af = Math.Sin(rotred) * dist

    End Sub
End Module
