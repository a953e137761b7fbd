''' <summary>
''' Gives the second flank's angle as pi minus Pospmeio_1's helix-corrected angle, in degrees, with
''' its own incremental memory.
''' </summary>
Module POSmeio2_r1
    Public Sub Pospmeio_2()

        AngAtualF2(deltav1) = (Math.PI - (afinal - phiK1rad - AFferrrad) / Math.Cos(EixoB_hel * Math.PI / 180)) * 180 / Math.PI
        angatualincF2 = AngAnteriorF2
        AngAnteriorF2 = AngAtualF2(deltav1)
        If Invo.IncrementalOPT.Checked Then AngAtualF2(deltav1) = AngAtualF2(deltav1) - angatualincF2

    End Sub
End Module
