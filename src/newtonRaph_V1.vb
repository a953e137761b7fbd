''' <summary>
''' Solves tan(X) - X = ENVSM for X into CENCSM by Newton steps, using a forward-difference slope
''' with step 1e-8 and stopping when successive estimates differ by less.
''' </summary>
Module newtonRaph_V1

    Public Sub NewtonRaphson_1()

        Dim valorinic As Double

        Dim D, DELTA, FD, X, X1, X2 As Double

        valorinic = 0.6981317007977318#

        X1 = valorinic
        X2 = 0.00000001

        While Math.Abs(DELTA - X1) >= X2
            X = X1
            FD = Math.Tan(X) - X - ENVSM
            D = FD
            X = X2 + X1
            FD = Math.Tan(X) - X - ENVSM
            DELTA = X1
            X1 = DELTA - X2 * D / (FD - D)

        End While

        CENCSM = X1


    End Sub

End Module
