Module Integrex_G68_r1

    ''' <summary>
    ''' Rotates the point (PTZ, PTX) by AEX degrees and puts the result in newZ and newX, with newX
    ''' scaled by betag68.
    ''' </summary>
    Sub G68_1(ByVal PTZ As Double, ByVal PTX As Double, ByVal AEX As Double)
        Dim rxz1, bxz1 As Double
        rxz1 = Math.Sqrt(PTX ^ 2 + PTZ ^ 2)
        bxz1 = Math.Atan(PTX / PTZ)

        newZ = Math.Cos(bxz1 - (AEX * Math.PI / 180)) * rxz1
        newX = Math.Sin(bxz1 - (AEX * Math.PI / 180)) * rxz1 * betag68

    End Sub

End Module
