Module Rotacionar_pontos_v1_ANI
    Sub Gira_pontos_1_ANI(ByVal P1XI As Double, ByVal P1YI As Double, ByVal ANGP1R As Double)
        ' este Módulo é utilizado na transposição de coordenadas
        ' é utilizado tanto por P1XI,P1YI com um ângulo relativamente
        ' ao centro da roda e no referencial global XoY
        ' ou numa pequena roda com um angulo relativamente a uma 
        ' peça
        Dim Intere_ang, angine, Alfaresxy, Alfaresxy2 As Double
        Dim Alfares1 As Double, Alfares2 As Single
        ' Converts degrees to radians, for example 90 gives about 1.5708.
        angine = ANGP1R * Math.PI / 180
        ' **************************************************
        ' ********* angulo fi normal dos pontos inicial e final
        ' **************************************************
        Intere_ang = (Math.Sqrt((P1XI ^ 2) + (P1YI ^ 2)))
        Alfares1 = Math.Atan2(P1YI, P1XI)
        ' Alfares2 is a Single, so the rotated angle keeps only about 7 significant digits.
        Alfares2 = Alfares1 + angine
        ' Results go out through the module fields afinal3, XaposROT and YaposROT, which the
        ' caller reads after the call.
        afinal3 = Alfares2
        '  Alfares1 = angulo inicial do raio do primeiro ponto (NORMAL)
        '  Alfares2 = angulo final do raio dos dois pontos (NORMAL)
        '  ********** inicio das duas coordenadas 
        Alfaresxy = Math.Cos(Alfares2) * Intere_ang
        Alfaresxy2 = Math.Sin(Alfares2) * Intere_ang
        XaposROT = Alfaresxy
        YaposROT = Alfaresxy2
    End Sub
End Module
