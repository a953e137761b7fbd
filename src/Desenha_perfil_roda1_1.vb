' Writes the involute flank profile of wheel 1 as DXF LINE entities, appended to a file. It works
' inward from the outside diameter DE1 toward the root diameter DI1 in DivF equal diameter steps.
' At each step a flank point is found from the involute thickness angle and the helix angle at
' that diameter. Each segment is then written three times: as computed, mirrored across the tooth
' centreline, and mirrored again after passing through Gira_pontos_1 with angrot set to one tooth
' pitch. Gira_pontos_1 is fed through the shared variables angrot, x1a0 and y1a0, and its result
' is read from x1af and y1af, so those must be set just before each call. If a step reaches the
' base circle, a radial line down to DI1 closes the flank and the loop stops.
Imports System.IO
Module Desenha_perfil_roda1_1

    ''' <summary>
    ''' Relies on module-level DB1, DP1, Betarad, Alfarad, Z1, DivF, evoapf, caminho and nomearq
    ''' being set beforehand. The arrays are sized DivF + 1, so indices 0 to DivF hold one point per
    ''' diameter step.
    ''' </summary>
    Sub Des_perfil_RD1_1()
        Dim P_DE1(DivF) As Double
        Dim P_DE2(DivF) As Double
        Dim x1(DivF) As Double
        Dim y1(DivF) As Double
        Dim x2(DivF) As Double
        Dim y2(DivF) As Double
        Dim texto As String = ""
        Dim salta As Integer = 0
        Dim saiufw As Integer = 0
        Dim ppp(DivF) As Double
        Dim alfa2 As Double
        Dim alfakw As Double
        Dim ffw As Double
        Dim alfa1fun As Double
        Dim alfak As Double

        ' TransNorm is a 0/1 multiplier on Betarad further down. Unchecked gives 1, so x is
        ' divided by cos(Betarad); checked gives 0, cos(0) = 1, and x is left as computed.
        If Folha1.TransNormc.Checked = False Then
            TransNorm = 1
        Else
            TransNorm = 0
        End If
        Clipboard.Clear()

        ' AppendText adds to an existing file instead of replacing it. The first four lines open a
        ' DXF ENTITIES section, with each value written after its group code.
        Using writer2 As StreamWriter = File.AppendText(caminho & nomearq & "_invo.DXF")
            writer2.WriteLine("0")
            writer2.WriteLine("SECTION")
            writer2.WriteLine("2")
            writer2.WriteLine("ENTITIES")


            ' The text box strings are converted implicitly to Double, so non-numeric text throws
            ' an InvalidCastException before any entity is written.
            DE1 = Folha1.DE1c.Text
            DE2 = Folha1.DE2c.Text
            DI1 = Folha1.DI1c.Text
            DI2 = Folha1.DI2c.Text

            P_DE1(0) = DE1
            P_DE2(0) = DE2
            Dim P_deltaDE1 As Double
            Dim P_deltaDE2 As Double
            ' This is the equal diameter step from outside to root. For example, DE1 = 100, DI1 =
            ' 80 and DivF = 10 give 2, so step i uses diameter 100 − 2·i and step 10 lands exactly
            ' on 80.
            P_deltaDE1 = (DE1 - DI1) / DivF
            P_deltaDE2 = (DE2 - DI2) / DivF

            ' Calcular a espessura da roda proveniente do dimetro exterior 1
            texto = texto & " Dados da roda 1 " & System.Environment.NewLine
            ' espessura do dente proveniente do dimetro exterior 1
            alfa2 = (DB1 / P_DE1(0))
            Dim alfa21 As Double
            ' This is the pressure angle at the current diameter, whose cosine is the ratio of
            ' base to current diameter. It needs a diameter of at least DB1, otherwise Acos
            ' returns NaN; the loop guards against this by clamping.
            alfa21 = Math.Acos(alfa2)
            ' The involute function tan(a) − a of the angle at this diameter is subtracted in ffw,
            ' so the flank narrows toward the tip.
            alfa1fun = Math.Tan(alfa21) - alfa21
            Dim Betarad_primit As Double
            ' The helix angle at diameter D scales tan(Betarad) by D/DP1, so at D = DP1 it equals
            ' Betarad.
            Betarad_primit = Math.Atan(Math.Tan(Betarad) * (P_DE1(0) / DP1))
            alfakw = Math.Tan(Betarad_primit) - Betarad_primit
            ' Half the angular tooth thickness at this diameter, in the involute form π/(2·Z1) +
            ' 2·X1·tan(Alfarad)/Z1 + evoapf − inv(angle at D). X1 shifts the thickness with
            ' tan(Alfarad).
            ffw = ((Math.PI + 4 * Definicoes.X1 * Math.Tan(Alfarad)) / ((2 * Z1))) + evoapf - alfa1fun
            ' x1 is the half-width of the tooth measured off the centreline and y1 the distance
            ' along it from the wheel centre. The cosine powers of the local helix angle adjust
            ' the width.
            x1(0) = (P_DE1(0) * (Math.Sin(ffw * Math.Pow(Math.Cos(Betarad_primit), 3)) / Math.Pow(Math.Cos(Betarad_primit), 2)) / 2)
            y1(0) = P_DE1(0) * Math.Cos(ffw) / 2

            ' esta rotina trunca a espessura do dente no corpo evitando a sua perda de resistencia
            x1(0) = (x1(0) / Math.Cos(Betarad * TransNorm))
            ' Val, after swapping commas for dots, parses the number with a dot decimal separator.
            ' The loop reassigns these strings before they are written.
            Dim strx2 As String = CStr(x1(0))
            Dim stry2 As String = CStr(y1(0))
            strx2 = Val(Replace(strx2, ",", "."))
            stry2 = Val(Replace(stry2, ",", "."))

            Dim strx3 As String
            Dim stry3 As String
            Dim i As Integer
            For i = 1 To DivF
                ' The diameter for this step, measured down from DE1.
                P_DE1(i) = P_DE1(0) - P_deltaDE1 * i
                ' This clamps to the base circle so Acos stays defined, and flags the loop to
                ' close the flank radially and stop after drawing this step.
                If (P_DE1(i) < DB1) Then
                    P_DE1(i) = DB1
                    salta = 1
                End If
                alfa2 = (DB1 / P_DE1(i))
                alfa21 = Math.Acos(alfa2)
                alfa1fun = Math.Tan(alfa21) - alfa21
                Betarad_primit = Math.Atan(Math.Tan(Betarad) * (P_DE1(i) / DP1))
                alfakw = Math.Tan(Betarad_primit) - Betarad_primit
                ffw = ((Math.PI + 4 * Definicoes.X1 * Math.Tan(Alfarad)) / ((2 * Z1))) + evoapf - alfa1fun

                x1(i) = (P_DE1(i) * (Math.Sin(ffw * Math.Pow(Math.Cos(Betarad_primit), 3)) / Math.Pow(Math.Cos(Betarad_primit), 2)) / 2)
                y1(i) = P_DE1(i) * Math.Cos(ffw) / 2
                ' esta rotina trunca a espessura do dente no corpo evitando a sua perda de resistencia
                x1(i) = (x1(i) / Math.Cos(Betarad * TransNorm))

                ' The virg text box serves as a formatter. Assigning a Double formats it in the
                ' current culture, which may use a decimal comma, and Replace turns that into the
                ' dot DXF expects.
                Folha1.virg.Text = x1(i)
                strx2 = Replace(Folha1.virg.Text, ",", ".")
                Folha1.virg.Text = y1(i)
                stry2 = Replace(Folha1.virg.Text, ",", ".")
                texto = texto & strx2 & "," & stry2 & System.Environment.NewLine

                ' Writes a LINE entity from the previous point to this one. Codes 5 and 8 give
                ' handle 76 and layer 0, 10/20 the start, 11/21 the end and 31 the end z. y1 is
                ' written as DXF X and x1 as DXF Y, so the tooth centreline lies along the X axis.
                If i >= 1 Then
                    writer2.WriteLine("0")
                    writer2.WriteLine("LINE")
                    writer2.WriteLine("5")
                    writer2.WriteLine("76")
                    writer2.WriteLine("8")
                    writer2.WriteLine("0")
                    writer2.WriteLine("10")
                    Folha1.virg.Text = y1(i - 1)
                    strx2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx2)
                    writer2.WriteLine("20")
                    Folha1.virg.Text = x1(i - 1)
                    stry2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry2)
                    writer2.WriteLine("11")

                    Folha1.virg.Text = y1(i)
                    strx3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx3)

                    writer2.WriteLine("21")
                    Folha1.virg.Text = x1(i)
                    stry3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry3)

                    writer2.WriteLine("31")
                    writer2.WriteLine("0.0")

                    ' desenho feito com recurso a rotacao em torno no eixo dos zzzz de 0 a 360 angulo /num de dentes ou passo
                    ' a reta do dente e rodada 1 vez e desenhada uma reta em cada volta rodada

                    writer2.WriteLine("0")
                    writer2.WriteLine("LINE")
                    writer2.WriteLine("5")
                    writer2.WriteLine("76")
                    writer2.WriteLine("8")
                    writer2.WriteLine("0")
                    writer2.WriteLine("10")
                    ' Negating x1 gives the mirror image across the centreline, which is the
                    ' opposite flank of the same tooth.
                    Folha1.virg.Text = 1 * y1(i - 1)
                    strx2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx2)
                    writer2.WriteLine("20")
                    Folha1.virg.Text = -1 * x1(i - 1)
                    stry2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry2)
                    writer2.WriteLine("11")

                    Folha1.virg.Text = 1 * y1(i)
                    strx3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx3)

                    writer2.WriteLine("21")
                    Folha1.virg.Text = -1 * x1(i)
                    stry3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry3)

                    writer2.WriteLine("31")
                    writer2.WriteLine("0.0")
                    ' angrot is one tooth pitch in degrees; for example, Z1 = 24 gives 15. The
                    ' segment's start point is handed to Gira_pontos_1 through x1a0 and y1a0.
                    angrot = (360 / Z1)
                    x1a0 = x1(i - 1)
                    y1a0 = y1(i - 1)

                    Call Gira_pontos_1()
                    writer2.WriteLine("0")
                    writer2.WriteLine("LINE")
                    writer2.WriteLine("5")
                    writer2.WriteLine("76")
                    writer2.WriteLine("8")
                    writer2.WriteLine("0")
                    writer2.WriteLine("10")
                    Folha1.virg.Text = 1 * y1af
                    strx2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx2)
                    writer2.WriteLine("20")
                    ' The x value is negated here just as in the second LINE.
                    Folha1.virg.Text = -1 * x1af
                    stry2 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry2)
                    ' The first result has already been written, so the shared inputs can be
                    ' overwritten with the end point before the second call. Its output replaces
                    ' x1af and y1af.
                    angrot = (360 / Z1)
                    x1a0 = x1(i)
                    y1a0 = y1(i)

                    Call Gira_pontos_1()
                    writer2.WriteLine("11")
                    Folha1.virg.Text = 1 * y1af
                    strx3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(strx3)
                    writer2.WriteLine("21")
                    Folha1.virg.Text = -1 * x1af
                    stry3 = Replace(Folha1.virg.Text, ",", ".")
                    writer2.WriteLine(stry3)
                    writer2.WriteLine("31")
                    writer2.WriteLine("0.0")
                End If
                ' Runs once the diameter has been clamped to DB1. If no step reaches the base
                ' circle, the loop runs all DivF steps to DI1 and no radial line is drawn;
                ' otherwise the loop exits after this block.
                If salta = 1 Then
                    ' The angle of the clamped flank point from the centreline. The root point on
                    ' the DI1/2 circle is placed at the same angle and stored in the last slot,
                    ' overwriting what step DivF would have held.
                    alfakw = Math.Atan(x1(i) / y1(i))
                    Dim xflanco As Double = x1(i)
                    Dim yflanco As Double = y1(i)
                    x1(DivF) = (DI1 / 2 * (Math.Sin(alfakw)))
                    y1(DivF) = (DI1 / 2 * (Math.Cos(alfakw)))
                    Folha1.virg.Text = x1(DivF)
                    strx2 = Replace(Folha1.virg.Text, ",", ".")
                    Folha1.virg.Text = y1(DivF)
                    stry2 = Replace(Folha1.virg.Text, ",", ".")
                    ' When clamping happens at i = 1, the radial lines are skipped and the loop
                    ' still exits.
                    If i > 1 Then
                        ' aqui comandamos o o dim de desenho CAD
                        writer2.WriteLine("0")
                        writer2.WriteLine("LINE")
                        writer2.WriteLine("5")
                        writer2.WriteLine("76")
                        writer2.WriteLine("8")
                        writer2.WriteLine("0")
                        writer2.WriteLine("10")
                        ' This line runs from the clamped flank point to the root point and is
                        ' written in the same three forms as the flank segments.
                        Folha1.virg.Text = yflanco
                        strx2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx2)
                        writer2.WriteLine("20")
                        Folha1.virg.Text = xflanco
                        stry2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry2)
                        writer2.WriteLine("11")

                        Folha1.virg.Text = y1(DivF)
                        strx3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx3)

                        writer2.WriteLine("21")
                        Folha1.virg.Text = x1(DivF)
                        stry3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry3)

                        writer2.WriteLine("31")
                        writer2.WriteLine("0.0")

                        ' desenho feito com recurso a rotacao em torno no eixo dos zzzz de 0 a 360 angulo /num de dentes ou passo
                        ' a reta do dente e rodada 1 vez e desenhada uma reta em cada volta rodada

                        writer2.WriteLine("0")
                        writer2.WriteLine("LINE")
                        writer2.WriteLine("5")
                        writer2.WriteLine("76")
                        writer2.WriteLine("8")
                        writer2.WriteLine("0")
                        writer2.WriteLine("10")
                        Folha1.virg.Text = 1 * yflanco
                        strx2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx2)
                        writer2.WriteLine("20")
                        Folha1.virg.Text = -1 * xflanco
                        stry2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry2)
                        writer2.WriteLine("11")

                        Folha1.virg.Text = 1 * y1(DivF)
                        strx3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx3)

                        writer2.WriteLine("21")
                        Folha1.virg.Text = -1 * x1(DivF)
                        stry3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry3)

                        writer2.WriteLine("31")
                        writer2.WriteLine("0.0")
                        ' This is the pitch-shifted copy of the radial line. Both of its ends go
                        ' through Gira_pontos_1 in turn, each result being written before the next
                        ' call.
                        angrot = (360 / Z1)
                        x1a0 = xflanco
                        y1a0 = yflanco

                        Call Gira_pontos_1()
                        writer2.WriteLine("0")
                        writer2.WriteLine("LINE")
                        writer2.WriteLine("5")
                        writer2.WriteLine("76")
                        writer2.WriteLine("8")
                        writer2.WriteLine("0")
                        writer2.WriteLine("10")
                        Folha1.virg.Text = 1 * y1af
                        strx2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx2)
                        writer2.WriteLine("20")
                        Folha1.virg.Text = -1 * x1af
                        stry2 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry2)
                        angrot = (360 / Z1)
                        x1a0 = x1(DivF)
                        y1a0 = y1(DivF)

                        Call Gira_pontos_1()
                        writer2.WriteLine("11")
                        Folha1.virg.Text = 1 * y1af
                        strx3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(strx3)
                        writer2.WriteLine("21")
                        Folha1.virg.Text = -1 * x1af
                        stry3 = Replace(Folha1.virg.Text, ",", ".")
                        writer2.WriteLine(stry3)
                        writer2.WriteLine("31")
                        writer2.WriteLine("0.0")

                    End If
                    ' pare ao chegarmos ao diametro interior 1 da roda
                    Exit For
                End If




            Next
        End Using
    End Sub

End Module
