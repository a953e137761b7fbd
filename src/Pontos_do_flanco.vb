''' <summary>
''' Builds a DXF drawing of gear tooth profiles and a plain-text list of the same points. For the
''' first wheel, and for the second when Z2 is positive, it steps a diameter from the value in the
''' DE field down toward the DI field in DivF steps. Each diameter becomes an (x, y) flank point,
''' and a LINE joins it to the previous point, together with its mirror across the wheel's vertical
''' axis. A flank ends with a radial segment to the root circle once the diameter reaches the DB
''' value. Tip and root circles, two half-pitch radial lines and a caption follow, with the second
''' wheel shifted along x by ECReal. The point list goes to the clipboard, LOGform.Lista_de_pontos
''' and diamtextoglobal.
''' </summary>
Module Pontos_do_flanco

    ''' <summary>
    ''' Needs caminho, nomearq, DivF, DB1, DP1, X1, Z1, Alfarad, Betarad and evoapf (and their wheel
    ''' 2 counterparts) to be set before the call, because only the four diameters are read from the
    ''' form here.
    ''' </summary>
    Public Sub ptos_flanco_1()
        ' Arrays declared with DivF have DivF + 1 slots, indices 0 to DivF. Index 0 holds the tip
        ' point and each loop step fills the next index. re1r1 and re1r2 hold the stepped
        ' diameters, and re2r1 and re2r2 hold the x coordinates of the flank points.
        Dim re1r1(Definicoes.DivF) As Double
        Dim re2r1(Definicoes.DivF) As Double
        Dim re1r2(Definicoes.DivF) As Double
        Dim re2r2(Definicoes.DivF) As Double
        Dim ss1, ss2, ss3 As Double
        Dim valor As String = ""
        Dim nreta1 As Integer = 0
        Dim nreta2 As Integer = 0
        ' Holds the y coordinates for both wheels. Wheel 2 overwrites the values of wheel 1, which
        ' is only safe because every wheel 1 LINE has been written before the wheel 2 loop starts.
        Dim unred2(Definicoes.DivF) As Double

        ' TransNorm is used as a multiplier on Betarad in every x coordinate below. With the box
        ' unchecked (TransNorm = 1) x is divided by cos(Betarad). With it checked, cos(0) = 1 and
        ' x is left unchanged.
        If Folha1.TransNormc.Checked = False Then
            TransNorm = 1
        Else
            TransNorm = 0
        End If
        ' Clears the clipboard at the start, so a run that fails before SetText leaves it empty
        ' rather than holding an older point list.
        Clipboard.Clear()
        ' Only IOException is caught below, so a form field that CDbl cannot convert to a number
        ' throws InvalidCastException out of this method.
        Try
            Dim evob1 As Double
            Dim evob2 As Double
            Dim gama1 As Double
            Dim gama2 As Double

            Dim B1 As Double
            Dim C1 As Double
            Dim xfim As String
            Dim yfim As String
            ' CreateText overwrites any existing file of the same name. The Using block closes the
            ' file even when an exception leaves it early. The four lines below open the DXF
            ' ENTITIES section (group 0 SECTION, group 2 name), which the ENDSEC and EOF at the
            ' end close.
            Using outputFile As IO.StreamWriter = IO.File.CreateText(caminho & nomearq & ".DXF")
                outputFile.WriteLine("0")
                outputFile.WriteLine("SECTION")
                outputFile.WriteLine("2")
                outputFile.WriteLine("ENTITIES")

                ' The tip and root diameters are re-read from the form on every call and stored in
                ' the shared variables, which the circle entities also use later.
                DE1 = CDbl(Folha1.DE1c.Text)
                DE2 = CDbl(Folha1.DE2c.Text)

                DI1 = CDbl(Folha1.DI1c.Text)
                DI2 = CDbl(Folha1.DI2c.Text)

                re1r1(0) = DE1
                re1r2(0) = DE2

                Dim salto1 As Double
                Dim salto2 As Double

                ' Step between successive diameters. For example, DE1 = 100, DI1 = 80 and DivF =
                ' 10 give salto1 = 2, so the loop visits 98, 96, … down to 80 unless the DB1 clamp
                ' stops it first.
                salto1 = (DE1 - DI1) / DivF
                salto2 = (DE2 - DI2) / DivF

                valor = valor & " Dados da roda 1 " & Environment.NewLine

                ' Ratio of DB1 to the current diameter, the cosine whose arc cosine gama1 is. If
                ' DB1 exceeded DE1 this ratio would be above 1 and Math.Acos would return NaN for
                ' the tip point. Inside the loop the clamp keeps the ratio at most 1.
                ss1 = DB1 / re1r1(0)

                gama1 = Math.Acos(ss1)
                ' tan(γ) − γ, the involute function of gama1. At the diameter equal to DB1 it is
                ' 0, because acos(1) = 0.
                evob1 = Math.Tan(gama1) - gama1

                ' Scales tan(Betarad) by the ratio of the current diameter to DP1, so ss3 equals
                ' Betarad exactly at DP1 and changes with diameter elsewhere. Only its cosine is
                ' used in the coordinates.
                ss3 = Math.Atan(Math.Tan(Betarad) * (re1r1(0) / DP1))
                evob2 = Math.Tan(ss3) - ss3
                ' Angular half-width of the tooth at this diameter: (π + 4·X1·tan α) / (2·Z1) plus
                ' evoapf, minus the involute of gama1. As the diameter falls toward DB1, evob1
                ' shrinks to 0, so B1 grows and the flank spreads outward.
                B1 = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evob1

                ' x coordinate, half the diameter times sin of B1 scaled by cos³(ss3), divided by
                ' cos²(ss3). With Betarad = 0 this reduces to (d/2)·sin(B1).
                re2r1(0) = re1r1(0) * ((Math.Sin(B1 * Math.Cos(ss3) ^ 3) / Math.Cos(ss3) ^ 2) / 2)
                ' y coordinate, the radius times cos(B1), so the tooth points along +y and x = 0
                ' is its centreline.
                unred2(0) = re1r1(0) * Math.Cos(B1) / 2

                re2r1(0) = re2r1(0) / Math.Cos(Betarad * TransNorm)

                ss1 = re2r1(0)
                ss2 = unred2(0)

                ' Each Double is turned into text, any decimal comma becomes a point, and Val,
                ' which only reads a point as the decimal separator, parses it back. The
                ' point-list entry therefore reads the same number whatever the regional settings
                ' are.
                ss1 = Val(Replace(ss1, ",", "."))
                ss2 = Val(Replace(ss2, ",", "."))

                valor = valor & Replace(ss1, ",", ".") & "," & Replace(ss2, ",", ".") & Environment.NewLine
                Dim TEMPx1 As String
                Dim TEMPy1 As String


                Dim x As String
                Dim y As String

                ' Walks from index 1 to DivF. Each pass computes one new point with the same
                ' formulas as the tip point and draws the segment back to the previous index.
                For ponto1 As Integer = 1 To DivF
                    re1r1(ponto1) = re1r1(0) - salto1 * ponto1
                    ' Diameters below DB1 are clamped to DB1 so that the Acos ratio stays at most
                    ' 1. nreta1 marks that the flank has reached this diameter and triggers the
                    ' root segment and loop exit below. Example: DE1 = 100, salto1 = 2, DB1 = 90
                    ' keeps index 5 at 90 but clamps index 6 (88) to 90.
                    If re1r1(ponto1) < DB1 Then
                        re1r1(ponto1) = DB1
                        nreta1 = 1

                    End If
                    ss1 = DB1 / re1r1(ponto1)

                    gama1 = Math.Acos(ss1)
                    evob1 = Math.Tan(gama1) - gama1

                    ss3 = Math.Atan(Math.Tan(Betarad) * (re1r1(ponto1) / DP1))
                    evob2 = Math.Tan(ss3) - ss3
                    B1 = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - evob1

                    re2r1(ponto1) = re1r1(ponto1) * ((Math.Sin(B1 * Math.Cos(ss3) ^ 3) / Math.Cos(ss3) ^ 2) / 2)
                    unred2(ponto1) = re1r1(ponto1) * Math.Cos(B1) / 2

                    re2r1(ponto1) = re2r1(ponto1) / Math.Cos(Betarad * TransNorm)

                    ' Folha1.virg works as a formatter here. Assigning a Double to its Text
                    ' formats it with the current culture, and Replace turns a decimal comma into
                    ' the point that DXF coordinates need. Every coordinate written below goes
                    ' through this same pair of steps.
                    Folha1.virg.Text = re2r1(ponto1)
                    TEMPx1 = Replace(Folha1.virg.Text, ",", ".")

                    Folha1.virg.Text = unred2(ponto1)
                    TEMPy1 = Replace(Folha1.virg.Text, ",", ".")

                    valor = valor & TEMPx1 & "," & TEMPy1 & Environment.NewLine

                    ' This holds on every pass because ponto1 starts at 1. Each pass writes one
                    ' LINE from index ponto1 − 1 to ponto1, so the first segment starts at the tip
                    ' point in index 0. Codes 10/20 are the start point, 11/21 the end point, 31
                    ' is the end z, 5 is the handle and 8 is the layer.
                    If ponto1 >= 1 Then
                        outputFile.WriteLine("0")
                        outputFile.WriteLine("LINE")
                        outputFile.WriteLine("5")
                        outputFile.WriteLine("76")
                        outputFile.WriteLine("8")
                        outputFile.WriteLine("0")
                        outputFile.WriteLine("10")
                        Folha1.virg.Text = re2r1(ponto1 - 1)
                        x = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(x)
                        outputFile.WriteLine("20")
                        Folha1.virg.Text = unred2(ponto1 - 1)
                        y = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(y)
                        outputFile.WriteLine("11")
                        Folha1.virg.Text = re2r1(ponto1)
                        xfim = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(xfim)
                        outputFile.WriteLine("21")
                        Folha1.virg.Text = unred2(ponto1)
                        yfim = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(yfim)
                        outputFile.WriteLine("31")
                        outputFile.WriteLine("0.0")

                        'desenho do flanco 2
                        outputFile.WriteLine("0")
                        outputFile.WriteLine("LINE")
                        outputFile.WriteLine("5")
                        outputFile.WriteLine("76")
                        outputFile.WriteLine("8")
                        outputFile.WriteLine("0")
                        outputFile.WriteLine("10")
                        ' The second flank is the first one mirrored across x = 0 (x negated, y
                        ' kept), so the two LINEs per step draw both sides of the tooth.
                        Folha1.virg.Text = -1 * re2r1(ponto1 - 1)
                        x = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(x)
                        outputFile.WriteLine("20")
                        Folha1.virg.Text = unred2(ponto1 - 1)
                        y = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(y)
                        outputFile.WriteLine("11")
                        Folha1.virg.Text = -1 * re2r1(ponto1)
                        xfim = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(xfim)
                        outputFile.WriteLine("21")
                        Folha1.virg.Text = unred2(ponto1)
                        yfim = Replace(Folha1.virg.Text, ",", ".")
                        outputFile.WriteLine(yfim)
                        outputFile.WriteLine("31")
                        outputFile.WriteLine("0.0")

                    End If
                    ' Runs only on the pass where the diameter was clamped to DB1. After adding
                    ' the root point and its segment, the loop ends, so no point below DB1 is ever
                    ' computed.
                    If nreta1 = 1 Then
                        Dim biis As Double
                        ' Angle of the last flank point measured from the +y axis. A point on the
                        ' DI1 circle at the same angle lies on the same ray from the origin, so
                        ' the segment to it is radial. Example: x = 3 and y = 44 give biis ≈ 0.068
                        ' rad.
                        biis = Math.Atan(re2r1(ponto1) / unred2(ponto1))
                        ' The flank point is kept before slot DivF takes the root point, since ponto1
                        ' may be DivF.
                        Dim xflanco As Double = re2r1(ponto1)
                        Dim yflanco As Double = unred2(ponto1)
                        ' The root point is stored in the last slot, index DivF, whatever ponto1
                        ' is. This overwrites the flank point only when the clamp happens on the
                        ' final step, which is why xflanco and yflanco were copied first.
                        re2r1(DivF) = (DI1 / 2) * Math.Sin(biis)
                        unred2(DivF) = (DI1 / 2) * Math.Cos(biis)
                        Folha1.virg.Text = re2r1(DivF)
                        x = Replace(Folha1.virg.Text, ",", ".")
                        Folha1.virg.Text = unred2(DivF)
                        y = Replace(Folha1.virg.Text, ",", ".")
                        valor = valor & x & "," & y & Environment.NewLine

                        ' The root segment is drawn only when at least one earlier step ran. If
                        ' the clamp happens on the very first step, the root point still goes into
                        ' valor but no connecting LINE is written.
                        If ponto1 > 1 Then
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("LINE")
                            outputFile.WriteLine("5")
                            outputFile.WriteLine("76")
                            outputFile.WriteLine("8")
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("10")
                            Folha1.virg.Text = xflanco
                            x = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(x)
                            outputFile.WriteLine("20")
                            Folha1.virg.Text = yflanco
                            y = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(y)
                            outputFile.WriteLine("11")
                            Folha1.virg.Text = re2r1(DivF)
                            xfim = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(xfim)
                            outputFile.WriteLine("21")
                            Folha1.virg.Text = unred2(DivF)
                            yfim = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(yfim)
                            outputFile.WriteLine("31")
                            outputFile.WriteLine("0.0")

                            'desenho do flanco 2
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("LINE")
                            outputFile.WriteLine("5")
                            outputFile.WriteLine("76")
                            outputFile.WriteLine("8")
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("10")
                            Folha1.virg.Text = -1 * xflanco
                            x = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(x)
                            outputFile.WriteLine("20")
                            Folha1.virg.Text = yflanco
                            y = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(y)
                            outputFile.WriteLine("11")
                            Folha1.virg.Text = -1 * re2r1(DivF)
                            xfim = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(xfim)
                            outputFile.WriteLine("21")
                            Folha1.virg.Text = unred2(DivF)
                            yfim = Replace(Folha1.virg.Text, ",", ".")
                            outputFile.WriteLine(yfim)
                            outputFile.WriteLine("31")
                            outputFile.WriteLine("0.0")


                        End If


                        ' Leaves the loop after the root point, so the remaining indices of the
                        ' arrays keep their default 0 and are never drawn.
                        Exit For
                    End If

                Next
                ' Puts the wheel 1 list on the clipboard now. If wheel 2 is drawn, the combined
                ' list replaces it.
                Clipboard.SetText(valor)

                LOGform.Lista_de_pontos.Text = valor

                ' The second wheel's profile is computed and drawn only for a positive tooth count
                ' Z2. It repeats the wheel 1 steps with DE2, DI2, DB2, DP2, X2 and salto2.
                If Z2 > 0 Then
                    valor = valor & " Dados da roda 2 " & Environment.NewLine
                    ss1 = DB2 / re1r2(0)
                    gama2 = Math.Acos(ss1)
                    evob1 = Math.Tan(gama2) - gama2

                    ss3 = Math.Atan(Math.Tan(Betarad) * (re1r2(0) / DP2))
                    evob2 = Math.Tan(ss3) - ss3
                    ' C1 plays the role of B1 for the second wheel. The rack terms use X2 and Z2,
                    ' and evoapf and Alfarad are shared by both wheels.
                    C1 = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - evob1

                    re2r2(0) = re1r2(0) * ((Math.Sin(C1 * Math.Cos(ss3) ^ 3) / Math.Cos(ss3) ^ 2) / 2)
                    unred2(0) = re1r2(0) * Math.Cos(C1) / 2

                    re2r2(0) = re2r2(0) / Math.Cos(Betarad * TransNorm)

                    ss1 = re2r2(0)
                    ss2 = unred2(0)

                    ss1 = Val(Replace(ss1, ",", "."))
                    ss2 = Val(Replace(ss2, ",", "."))

                    valor = valor & ss1 & "," & ss2 & Environment.NewLine

                    ' Same stepping as wheel 1. Every x written to the DXF for this wheel adds
                    ' ECReal so that its centre sits at (ECReal, 0), while the point list in valor
                    ' keeps the unshifted coordinates.
                    For ponto2 As Integer = 1 To DivF
                        re1r2(ponto2) = re1r2(0) - salto2 * ponto2
                        ' Same clamp and flag as wheel 1. nreta2 ends this loop independently of
                        ' nreta1.
                        If re1r2(ponto2) < DB2 Then
                            re1r2(ponto2) = DB2
                            nreta2 = 1
                        End If
                        ss1 = DB2 / re1r2(ponto2)
                        gama2 = Math.Acos(ss1)
                        evob1 = Math.Tan(gama2) - gama2

                        ss3 = Math.Atan(Math.Tan(Betarad) * (re1r2(ponto2) / DP2))
                        evob2 = Math.Tan(ss3) - ss3
                        C1 = (Math.PI + 4 * X2 * Math.Tan(Alfarad)) / (Z2 * 2) + evoapf - evob1

                        re2r2(ponto2) = re1r2(ponto2) * ((Math.Sin(C1 * Math.Cos(ss3) ^ 3) / Math.Cos(ss3) ^ 2) / 2)
                        unred2(ponto2) = re1r2(ponto2) * Math.Cos(C1) / 2

                        re2r2(ponto2) = re2r2(ponto2) / Math.Cos(Betarad * TransNorm)

                        Folha1.virg.Text = re2r2(ponto2)
                        TEMPx1 = Replace(Folha1.virg.Text, ",", ".")

                        Folha1.virg.Text = unred2(ponto2)
                        TEMPy1 = Replace(Folha1.virg.Text, ",", ".")

                        valor = valor & TEMPx1 & "," & TEMPy1 & Environment.NewLine

                        If ponto2 >= 1 Then
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("LINE")
                            outputFile.WriteLine("5")
                            outputFile.WriteLine("76")
                            outputFile.WriteLine("8")
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("10")
                            ' Shifts along x by ECReal. y is left unshifted, so both wheels' teeth
                            ' point along +y and their centres lie on the x axis.
                            Folha1.virg.Text = re2r2(ponto2 - 1) + ECReal
                            x = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(x)
                            outputFile.WriteLine("20")
                            Folha1.virg.Text = unred2(ponto2 - 1)
                            y = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(y)
                            outputFile.WriteLine("11")
                            Folha1.virg.Text = re2r2(ponto2) + ECReal
                            xfim = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(xfim)
                            outputFile.WriteLine("21")
                            Folha1.virg.Text = unred2(ponto2)
                            yfim = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(yfim)
                            outputFile.WriteLine("31")
                            outputFile.WriteLine("0.0")

                            'desenho do flanco 2
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("LINE")
                            outputFile.WriteLine("5")
                            outputFile.WriteLine("76")
                            outputFile.WriteLine("8")
                            outputFile.WriteLine("0")
                            outputFile.WriteLine("10")
                            ' Negating before adding ECReal mirrors the flank across the vertical
                            ' line x = ECReal, the second wheel's own centreline, rather than
                            ' across x = 0.
                            Folha1.virg.Text = -1 * re2r2(ponto2 - 1) + ECReal
                            x = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(x)
                            outputFile.WriteLine("20")
                            Folha1.virg.Text = unred2(ponto2 - 1)
                            y = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(y)
                            outputFile.WriteLine("11")
                            Folha1.virg.Text = -1 * re2r2(ponto2) + ECReal
                            xfim = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(xfim)
                            outputFile.WriteLine("21")
                            Folha1.virg.Text = unred2(ponto2)
                            yfim = Replace(Folha1.virg.Text, ",", ".")

                            outputFile.WriteLine(yfim)
                            outputFile.WriteLine("31")
                            outputFile.WriteLine("0.0")

                        End If


                        ' Same root-segment logic as wheel 1: a radial segment to the DI2 circle,
                        ' drawn only when ponto2 > 1, followed by the loop exit.
                        If nreta2 = 1 Then
                            Dim biis As Double
                            biis = Math.Atan(re2r2(ponto2) / unred2(ponto2))
                            ' The flank point is kept before slot DivF takes the root point, since ponto2
                            ' may be DivF.
                            Dim xflanco As Double = re2r2(ponto2)
                            Dim yflanco As Double = unred2(ponto2)
                            ' As with wheel 1, slot DivF receives the root point, and the flank
                            ' point was copied into xflanco and yflanco first in case ponto2
                            ' equals DivF.
                            re2r2(DivF) = (DI2 / 2) * Math.Sin(biis)
                            unred2(DivF) = (DI2 / 2) * Math.Cos(biis)
                            ' The root point is converted to text by implicit conversion, and
                            ' Replace changes any decimal comma to a point.
                            valor = valor & Replace(re2r2(DivF), ",", ".") & "," & Replace(unred2(DivF), ",", ".") & Environment.NewLine
                            If ponto2 > 1 Then
                                outputFile.WriteLine("0")
                                outputFile.WriteLine("LINE")
                                outputFile.WriteLine("5")
                                outputFile.WriteLine("76")
                                outputFile.WriteLine("8")
                                outputFile.WriteLine("0")
                                outputFile.WriteLine("10")
                                Folha1.virg.Text = xflanco + ECReal
                                x = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(x)
                                outputFile.WriteLine("20")
                                Folha1.virg.Text = yflanco
                                y = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(y)
                                outputFile.WriteLine("11")
                                Folha1.virg.Text = re2r2(DivF) + ECReal
                                xfim = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(xfim)
                                outputFile.WriteLine("21")
                                Folha1.virg.Text = unred2(DivF)
                                yfim = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(yfim)
                                outputFile.WriteLine("31")
                                outputFile.WriteLine("0.0")

                                'desenho do flanco 2
                                outputFile.WriteLine("0")
                                outputFile.WriteLine("LINE")
                                outputFile.WriteLine("5")
                                outputFile.WriteLine("76")
                                outputFile.WriteLine("8")
                                outputFile.WriteLine("0")
                                outputFile.WriteLine("10")
                                Folha1.virg.Text = -1 * xflanco + ECReal
                                x = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(x)
                                outputFile.WriteLine("20")
                                Folha1.virg.Text = yflanco
                                y = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(y)
                                outputFile.WriteLine("11")
                                Folha1.virg.Text = -1 * re2r2(DivF) + ECReal
                                xfim = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(xfim)
                                outputFile.WriteLine("21")
                                Folha1.virg.Text = unred2(DivF)
                                yfim = Replace(Folha1.virg.Text, ",", ".")
                                outputFile.WriteLine(yfim)
                                outputFile.WriteLine("31")
                                outputFile.WriteLine("0.0")

                            End If


                            Exit For
                        End If
                    Next
                    ' Replaces the clipboard content with the list for both wheels.
                    Clipboard.SetText(valor)
                End If

                '   *****  escreve circulos


                'desenho circulos

                'circulos da roda 1
                outputFile.WriteLine("0")
                ' Tip circle of wheel 1, centred at the origin with group 40 (radius) equal to DE1
                ' / 2. Codes 330 (owner) and 100 (subclass markers) appear on circles and text but
                ' not on the LINE entities.
                outputFile.WriteLine("CIRCLE")
                outputFile.WriteLine("5")
                outputFile.WriteLine("76")
                outputFile.WriteLine("330")
                outputFile.WriteLine("1F")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbEntity")
                outputFile.WriteLine("8")
                outputFile.WriteLine("0")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbCircle")
                outputFile.WriteLine("10")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("20")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("30")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("40")
                Folha1.virg.Text = DE1 / 2
                y = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(y)

                outputFile.WriteLine("0")
                outputFile.WriteLine("CIRCLE")
                outputFile.WriteLine("5")
                outputFile.WriteLine("76")
                outputFile.WriteLine("330")
                outputFile.WriteLine("1F")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbEntity")
                outputFile.WriteLine("8")
                outputFile.WriteLine("0")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbCircle")
                outputFile.WriteLine("10")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("20")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("30")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("40")
                ' Root circle of wheel 1, radius DI1 / 2, same centre.
                Folha1.virg.Text = DI1 / 2
                y = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(y)

                Dim angulo, upontoX, upontoY As Double
                ' 360 / (2·Z1) degrees converted to radians, which equals π / Z1. Example: Z1 = 20
                ' gives 9° ≈ 0.157 rad. The point lies on the root circle at this angle from +y.
                angulo = 360 / (Z1 * 2) * Math.PI / 180
                upontoX = (DI1 / 2) * Math.Sin(angulo)
                upontoY = (DI1 / 2) * Math.Cos(angulo)

                'primeiro para desenhar a linha 
                outputFile.WriteLine("0")
                outputFile.WriteLine("LINE")
                outputFile.WriteLine("5")
                outputFile.WriteLine("76")
                outputFile.WriteLine("8")
                outputFile.WriteLine("0")
                outputFile.WriteLine("10")
                Folha1.virg.Text = upontoX
                x = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(x)
                outputFile.WriteLine("20")
                Folha1.virg.Text = upontoY
                y = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(y)
                outputFile.WriteLine("11")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("21")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("31")
                outputFile.WriteLine("0.0")
                'segunda linha
                upontoX = -1 * upontoX
                ' Mirrored radial line at −angulo, because upontoX was just negated, so the pair
                ' frames half a pitch on each side of the tooth centreline.
                outputFile.WriteLine("0")
                outputFile.WriteLine("LINE")
                outputFile.WriteLine("5")
                outputFile.WriteLine("76")
                outputFile.WriteLine("8")
                outputFile.WriteLine("0")
                outputFile.WriteLine("10")
                Folha1.virg.Text = upontoX
                x = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(x)
                outputFile.WriteLine("20")
                Folha1.virg.Text = upontoY
                y = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(y)
                outputFile.WriteLine("11")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("21")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("31")
                outputFile.WriteLine("0.0")

                'circulos da roda2
                If Z2 <> 0 Then
                    ' The second wheel's circles are centred at (ECReal, 0), matching the shift
                    ' applied to its flank LINEs.
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("CIRCLE")
                    outputFile.WriteLine("5")
                    outputFile.WriteLine("76")
                    outputFile.WriteLine("330")
                    outputFile.WriteLine("1F")
                    outputFile.WriteLine("100")
                    outputFile.WriteLine("AcDbEntity")
                    outputFile.WriteLine("8")
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("100")
                    outputFile.WriteLine("AcDbCircle")
                    outputFile.WriteLine("10")
                    Folha1.virg.Text = ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("20")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("30")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("40")
                    Folha1.virg.Text = DE2 / 2
                    y = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(y)

                    outputFile.WriteLine("0")
                    outputFile.WriteLine("CIRCLE")
                    outputFile.WriteLine("5")
                    outputFile.WriteLine("76")
                    outputFile.WriteLine("330")
                    outputFile.WriteLine("1F")
                    outputFile.WriteLine("100")
                    outputFile.WriteLine("AcDbEntity")
                    outputFile.WriteLine("8")
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("100")
                    outputFile.WriteLine("AcDbCircle")
                    outputFile.WriteLine("10")
                    Folha1.virg.Text = ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("20")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("30")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("40")
                    Folha1.virg.Text = DI2 / 2
                    y = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(y)

                    Dim angulo2, upontoX2, upontoY2 As Double
                    ' Same half-pitch angle for the second wheel, π / Z2 in radians. Both radial
                    ' lines end at the shifted centre (ECReal, 0).
                    angulo2 = 360 / (Z2 * 2) * Math.PI / 180
                    upontoX2 = (DI2 / 2) * Math.Sin(angulo2)
                    upontoY2 = (DI2 / 2) * Math.Cos(angulo2)

                    'primeiro para desenhar a linha 
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("LINE")
                    outputFile.WriteLine("5")
                    outputFile.WriteLine("76")
                    outputFile.WriteLine("8")
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("10")
                    ' The start point is shifted by ECReal while y stays unshifted, as for the
                    ' flank lines.
                    Folha1.virg.Text = upontoX2 + ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("20")
                    Folha1.virg.Text = upontoY2
                    y = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(y)
                    outputFile.WriteLine("11")
                    Folha1.virg.Text = ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("21")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("31")
                    outputFile.WriteLine("0.0")
                    'segunda linha
                    upontoX2 = -1 * upontoX2
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("LINE")
                    outputFile.WriteLine("5")
                    outputFile.WriteLine("76")
                    outputFile.WriteLine("8")
                    outputFile.WriteLine("0")
                    outputFile.WriteLine("10")
                    Folha1.virg.Text = upontoX2 + ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("20")
                    Folha1.virg.Text = upontoY2
                    y = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(y)
                    outputFile.WriteLine("11")
                    Folha1.virg.Text = ECReal
                    x = Replace(Folha1.virg.Text, ",", ".")
                    outputFile.WriteLine(x)
                    outputFile.WriteLine("21")
                    outputFile.WriteLine("0.0")
                    outputFile.WriteLine("31")
                    outputFile.WriteLine("0.0")

                End If

                ' TEXT entity placed on x = 0 below wheel 1. For DE1 = 100 its insertion y is
                ' −(100 / 2) − 50 = −100, which is 50 units under the tip circle. Group 40 gives a
                ' text height of 10.
                outputFile.WriteLine("0")
                outputFile.WriteLine("TEXT")
                outputFile.WriteLine("5")
                outputFile.WriteLine("77")
                outputFile.WriteLine("330")
                outputFile.WriteLine("1F")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbEntity")
                outputFile.WriteLine("8")
                outputFile.WriteLine("0")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbText")
                outputFile.WriteLine("10")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("20")
                Folha1.virg.Text = -1 * (DE1 / 2) - 50
                y = Replace(Folha1.virg.Text, ",", ".")
                outputFile.WriteLine(y)

                outputFile.WriteLine("30")
                outputFile.WriteLine("0.0")
                outputFile.WriteLine("40")
                outputFile.WriteLine("10.0")

                ' Group 1 carries the caption string, which states that the drawing has no
                ' clearance between teeth.
                outputFile.WriteLine("1")
                outputFile.WriteLine("Desenho gerado sem folga nos dentes")
                outputFile.WriteLine("100")
                outputFile.WriteLine("AcDbText")
                ' Closes the ENTITIES section and ends the file. A DXF reader needs these final
                ' groups to finish parsing.
                outputFile.WriteLine("0")
                outputFile.WriteLine("ENDSEC")
                outputFile.WriteLine("0")
                outputFile.WriteLine("EOF")
                outputFile.Flush()
            End Using


        Catch ex As IO.IOException

            ' An IOException from CreateText or a write, for example when another program holds
            ' the file open, lands here. The DXF may then be missing or partial, and valor keeps
            ' whatever points were added before the failure.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF usando o botão Criar pontos e desenho.")

        End Try

        ' Runs whether or not the file was written, so the log box and diamtextoglobal show the
        ' accumulated point list even after the IOException message.
        LOGform.Lista_de_pontos.Text = valor
        diamtextoglobal = valor
        ' nreta1 and nreta2 are locals declared with 0 at the top of this method, so each call
        ' starts with both flags cleared regardless of these resets.
        nreta1 = 0
        nreta2 = 0

    End Sub

End Module
