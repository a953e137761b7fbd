#Region "Imports "

Imports System.Math
#End Region

Module Grau_recobr_r1

    Sub Grau_recobr_1()
        'Calcula a profundidade do chanfro e o grau de recobrimento.

        Dim alfaw As Double 'variável de angulo de pressão transversal do verdadeiro evolvente

        Dim apz1 As Double

        'variável de angulo de pressão transversal do verdadeiro evolvente
        apz1 = Atan(Tan(Alfarad) / Cos(Betarad))
        alfaw = apz1 * 180 / pi

        ' The involute of the working angle rises with the summed profile shifts X1 + X2. ENVSM is
        ' set before NewtonRaphson_1 runs, and CENCSM, read after it, is used below as radians.
        ENVSM = evoapf + 2 * (X1 + X2) / (Z1 + Z2) * Tan(Alfarad)

        Call NewtonRaph_v1.NewtonRaphson_1()
        Dim CENRAD As Double = (CENCSM)

        Dim CELRAD As Double = Acos(DB1 / DP1)

        Dim DE1p As Double
        Dim DE2p As Double
        Dim DBmaior As Double
        Dim evodif As Double
        Dim ea1 As Double
        Dim vda As Double
        Dim sa As Double


        ' When checked, contact is limited by the outside diameters; otherwise by the
        ' chamfer-start diameters, which shortens contact.
        If Folha1.RecobrSch.Checked = True Then
            DE1p = DE1
            DE2p = DE2
        Else
            DE1p = Diainich1
            DE2p = Diainich2

        End If
        If Internayes = 2 Then
            If DB1 > DI1 Then
                DBmaior = DB1
            Else
                DBmaior = DI1
            End If
        End If

        ' Overlap part of the ratio; it is zero for a spur gear since Tan(0) = 0.
        vda = CompEng * Tan(Betarad) / (MNf * pi)

        If Internayes = 1 Then
            sa = 0.5 * (Sqrt(DE1p ^ 2 - DB1 ^ 2) + 1 * Sqrt(DE2p ^ 2 - DB2 ^ 2) - (DB1 + DB2) * Tan(CENRAD))
            Grecobr = sa * Tan(Alfarad) / (Mn * pi * Sin(apfrad)) + vda

            '---------------------------------------------------------------------------------
        Else    'RODA INTERNA E ENGRENAGEM MAIOR
            sa = (Sqrt(DE2p ^ 2 - DB2 ^ 2) - DB2 * Tan(CENRAD)) / 2
            ' Internal pair: contact ends at the internal wheel's tip DI1, or at its base circle
            ' when the tip lies inside it (DBmaior above).
            ea1 = Abs((-1 * Sqrt(DBmaior ^ 2 - DB1 ^ 2) + DB1 * Tan(CENRAD)) / 2)
            evodif = Mn * pi / (Cos(Betarad)) * Cos(apfrad)
            Grecobr = (sa + ea1) / evodif + vda


        End If
        Folha1.Grecobrc.Text = FormatNumber(Grecobr, casa, , , TriState.False)
        Folha1.Grecobrc.ForeColor = Color.Blue

    End Sub
End Module
