''' <summary>
''' Writes a DXF drawing of one gear tooth profile, symmetric about the y axis, and optionally a
''' second gear offset along x. It also collects the computed flank points as text. Diameters come
''' from Folha1 text boxes; every other input comes from shared Definicoes fields that must be set
''' before the call. For each wheel the diameter steps from the outside diameter toward the root,
''' and each involute point is joined to the previous one and mirrored. Stepping stops at the base
''' circle. A fillet arc, a trochoid or a tool-tip arc then closes the profile, followed by
''' reference circles, division lines and a colour legend.
''' </summary>
Module Pontos_flanco_2
    ''' <summary>
    ''' Returns nothing. Its results are the overwritten file Definicoes.caminho &amp;
    ''' Definicoes.nomearq &amp; ".DXF", the LOGform point list, Definicoes.diamtextoglobal and
    ''' several shared Definicoes fields. Only IOException is caught. A diameter text box that CDbl
    ''' cannot parse therefore throws out of the routine after the file has already been created and
    ''' truncated.
    ''' </summary>
    Public Sub ptos_flanco_2()
        'subrotina para calcular e criar arquivo DXF para desenhar rodas com dentes de flanco paralelos, ou evolventes normais
        'ponto inicial flanco normal e para generated perfil
        'incluido verificação de interferencia

        Dim DEp(Definicoes.DivF) As Double
        ' Holds wheel 2 diameters despite its name: index 0 is DE2. Like the other arrays here it
        ' is declared with upper bound DivF. That gives DivF + 1 slots, one per diameter step
        ' including the starting one.
        Dim DIp(Definicoes.DivF) As Double

        ' Wheel 1 flank coordinates, one pair per step. Slot DivF doubles as the root point when a
        ' fillet is drawn, so after that branch it no longer holds a flank point.
        Dim xDE0p(Definicoes.DivF) As Double
        Dim yDE0p(Definicoes.DivF) As Double
        ' Wheel 2 flank coordinates, kept without the ECReal x offset. The offset is added only
        ' when values are written to the DXF.
        Dim xDIp(Definicoes.DivF) As Double
        Dim yDIp(Definicoes.DivF) As Double

        ' Point list built as one "x,y" line per point with dot decimals, with a header line per
        ' wheel. It starts empty, so if the file cannot be created the list published at the end
        ' is empty too.
        Dim pntlista As String
        ' teste becomes 1 when a wheel 1 step is clamped to the base diameter. That ends the flank
        ' loop and later selects between the trochoid and the single-arc drawing. teste2 plays the
        ' same role for wheel 2.
        Dim teste As Integer
        Dim teste2 As Integer
        pntlista = ""
        teste = 0
        teste2 = 0

        'Roda 1

        'transversal normal ou face?
        If Folha1.TransNormc.Checked = False Then
            ' TransNorm multiplies Betarad inside a cosine that divides every flank x. With 1 (box
            ' unchecked) x is divided by cos β, so β = 15° widens it by about 3.5%. With 0 the
            ' divisor is cos 0 = 1 and x stays as computed.
            Definicoes.TransNorm = 1
        Else
            Definicoes.TransNorm = 0
        End If

        Dim aalfa As Double
        Dim betafim As Double

        ' Only IOException is handled, which covers the file being held open by a viewer.
        ' InvalidCastException from CDbl and any other exception propagate to the caller.
        Try
            ' CreateText overwrites an existing file, and the Using block closes it even when an
            ' exception leaves early. DXF is a sequence of group-code line and value line pairs,
            ' so each WriteLine pair below must stay together and in order or a reader loses sync.
            Using outputFileS As IO.StreamWriter = IO.File.CreateText(Definicoes.caminho & Definicoes.nomearq & ".DXF")
                ' Only an ENTITIES section is written, with no HEADER or TABLES. All entities go
                ' on layer 0 and get their colours from explicit group 62 codes.
                outputFileS.WriteLine("0")
                outputFileS.WriteLine("SECTION")
                outputFileS.WriteLine("2")
                outputFileS.WriteLine("ENTITIES")

                ' CDbl parses with the current culture, so the boxes accept the user's own decimal
                ' separator. The parsed values are stored in Definicoes, where other code can read
                ' them.
                Definicoes.DE1 = CDbl(Folha1.DE1c.Text)
                Definicoes.DE2 = CDbl(Folha1.DE2c.Text)
                Definicoes.DI1 = CDbl(Folha1.DI1c.Text)
                Definicoes.DI2 = CDbl(Folha1.DI2c.Text)
                ' Index 0 of each diameter array is the outside diameter, so both flank polylines
                ' start at the tip and move inward.
                DEp(0) = Definicoes.DE1
                DIp(0) = Definicoes.DE2

                Dim XDII As Double
                Dim XDII2 As Double

                ' Diameter decrement per step, so that the last step lands on the root diameter.
                ' Example: DE1 = 100, DI1 = 90, DivF = 10 gives 1, and step 3 sits at 97. With
                ' DivF = 0 the division gives infinity, but the loops from 1 to 0 then never run.
                XDII = (Definicoes.DE1 - Definicoes.DI1) / Definicoes.DivF
                XDII2 = (Definicoes.DE2 - Definicoes.DI2) / Definicoes.DivF

                ' The header marks where wheel 1 data begins in the list; wheel 2 gets its own
                ' header later.
                pntlista = pntlista & " Dados da roda 1 " & Environment.NewLine

                'calculo do alfaf para usar em coordenadas da evolvente
                Dim inv_alfaf As Double 'inverso de alfa em que cruza o diamtrico da base
                ' alfaf is the pressure angle on the current diameter, from cos(alfaf) = DB1/DEp.
                ' The ratio must not exceed 1. Inside the loop the clamp to DB1 ensures this, but
                ' at the tip a DE1 smaller than DB1 makes Math.Acos return NaN.
                Dim alfaf As Double 'alfa em que cruza o diamtrico da base
                Dim inv_alfa As Double 'inverso de alfa para a evolvente calculada
                Dim alfabeta As Double 'angulo beta para a evolvente calculada
                Dim invert_alfabeta As Double 'inverso de beta acima

                ' Example: DB1/DEp = 0.9 gives alfaf = 0.4510 rad and inv_alfa = tan(alfaf) −
                ' alfaf = 0.4843 − 0.4510 = 0.0333. On the base circle both are 0.
                inv_alfaf = Definicoes.DB1 / DEp(0)
                alfaf = Math.Acos(inv_alfaf) 'valor em radianos
                inv_alfa = Math.Tan(alfaf) - alfaf

                ' tan(alfabeta) = tan(Betarad)·DEp/DP1 scales the helix angle to the current
                ' diameter. It equals Betarad on the pitch diameter, is smaller inside it, and is
                ' 0 for a spur gear.
                alfabeta = Math.Atan(Math.Tan(Definicoes.Betarad) * (DEp(0) / Definicoes.DP1)) 'alfa beta pela formula do modulo
                invert_alfabeta = Math.Tan(alfabeta) - alfabeta

                'Inicio no outro lado por causa da dir de rotação
                betafim = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - inv_alfa

                ' betafim, set just above, is the angle of the point from the y axis. It is
                ' π/(2·Z1) plus 2·X1·tan(Alfarad)/Z1, plus evoapf, minus the involute function on
                ' this diameter (Z1 = 20, X1 = 0 gives a first part of 0.0785 rad). The angle
                ' therefore shrinks toward the tip. With alfabeta = 0 the cosine factors are 1 and
                ' the point is (DEp/2·sin betafim, DEp/2·cos betafim).
                xDE0p(0) = DEp(0) * (Math.Sin(betafim * Math.Cos(alfabeta) ^ 3) / Math.Cos(alfabeta) ^ 2) / 2
                yDE0p(0) = DEp(0) * Math.Cos(betafim) / 2

                ' Applies the TransNorm choice: x is divided by cos β, or by cos 0 = 1.
                xDE0p(0) = xDE0p(0) / Math.Cos(Definicoes.Betarad * Definicoes.TransNorm)
                Dim xDE0pp As String
                Dim yDE0pp As String
                ' CStr follows the current culture, which may write a comma as the decimal mark.
                ' Replacing it with a dot gives numbers a DXF reader accepts and keeps the comma
                ' free as the x,y separator in the list.
                xDE0pp = CStr(xDE0p(0))
                yDE0pp = CStr(yDE0p(0))
                xDE0pp = Replace(xDE0pp, ",", ".")
                yDE0pp = Replace(yDE0pp, ",", ".")
                ' The tip point becomes the first line of the wheel 1 list.
                pntlista = pntlista & xDE0pp & "," & yDE0pp & Environment.NewLine

                Dim xDE0ppa As String
                Dim yDE0ppa As String

                ' Each pass computes point i and then draws the segment from point i − 1, so index
                ' 0 must be filled before the loop. The loop runs at most DivF times and ends
                ' early on the base-circle clamp.
                For i As Integer = 1 To Definicoes.DivF
                    DEp(i) = DEp(0) - XDII * i

                    ' A step below the base diameter has no involute point, so it is moved onto
                    ' the base circle. The cosine ratio becomes 1, alfaf and inv_alfa become 0,
                    ' and this becomes the final flank point of the loop.
                    If DEp(i) < Definicoes.DB1 Then
                        DEp(i) = Definicoes.DB1
                        teste = 1
                    End If

                    inv_alfaf = Definicoes.DB1 / DEp(i)
                    alfaf = Math.Acos(inv_alfaf) 'valor em radianos
                    ' Toward the root inv_alfa falls to 0, so betafim grows and the flank moves
                    ' away from the y axis as the diameter shrinks.
                    inv_alfa = Math.Tan(alfaf) - alfaf

                    ' Same helix-angle scaling as at the tip, now for DEp(i); on the clamped step
                    ' the diameter used is DB1.
                    alfabeta = Math.Atan(Math.Tan(Definicoes.Betarad) * (DEp(i) / Definicoes.DP1))
                    invert_alfabeta = Math.Tan(alfabeta) - alfabeta

                    ' The first term depends only on X1, Z1 and Alfarad, so within the loop only
                    ' inv_alfa changes betafim.
                    betafim = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - inv_alfa

                    'calculo das coordenada da evolvente
                    xDE0p(i) = DEp(i) * (Math.Sin(betafim * Math.Cos(alfabeta) ^ 3) / Math.Cos(alfabeta) ^ 2) / 2
                    ' y uses betafim directly, while x uses sin(betafim·cos³ alfabeta) divided by
                    ' cos² alfabeta. For a spur gear both reduce to a plain polar point at radius
                    ' DEp/2.
                    yDE0p(i) = DEp(i) * Math.Cos(betafim) / 2

                    xDE0p(i) = xDE0p(i) / Math.Cos(Definicoes.Betarad * Definicoes.TransNorm)
                    ' Numbers pass through Folha1's virg text box on their way to text, so that
                    ' box shows the last converted value once the routine ends. Appending inside
                    ' the loop keeps the list in step order, from tip to base.
                    Folha1.virg.Text = CStr(xDE0p(i))
                    xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                    Folha1.virg.Text = CStr(yDE0p(i))
                    yDE0pp = Replace(Folha1.virg.Text, ",", ".")

                    pntlista = pntlista & xDE0pp & "," & yDE0pp & Environment.NewLine
                    If i >= 1 Then
                        'desenha evolvente
                        outputFileS.WriteLine("0")
                        ' The first LINE joins point i − 1 to point i. The second repeats it with
                        ' x negated, giving the mirror flank across the y axis. Group codes: 5
                        ' handle, 8 layer name, 10/20 start x/y, 11/21 end x/y, 31 end z.
                        outputFileS.WriteLine("LINE")
                        outputFileS.WriteLine("5")
                        outputFileS.WriteLine("76")
                        outputFileS.WriteLine("8")
                        outputFileS.WriteLine("0")
                        outputFileS.WriteLine("10")
                        Folha1.virg.Text = CStr(xDE0p(i - 1))
                        xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(xDE0pp)
                        outputFileS.WriteLine("20")
                        Folha1.virg.Text = CStr(yDE0p(i - 1))
                        yDE0pp = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(yDE0pp)
                        outputFileS.WriteLine("11")
                        Folha1.virg.Text = CStr(xDE0p(i))
                        xDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(xDE0ppa)
                        outputFileS.WriteLine("21")
                        Folha1.virg.Text = CStr(yDE0p(i))
                        yDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(yDE0ppa)
                        outputFileS.WriteLine("31")
                        outputFileS.WriteLine("0.0")
                        outputFileS.WriteLine("0")
                        outputFileS.WriteLine("LINE")
                        outputFileS.WriteLine("5")
                        outputFileS.WriteLine("76")
                        outputFileS.WriteLine("8")
                        outputFileS.WriteLine("0")
                        outputFileS.WriteLine("10")
                        Folha1.virg.Text = CStr((-1) * xDE0p(i - 1))
                        xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(xDE0pp)
                        outputFileS.WriteLine("20")
                        Folha1.virg.Text = CStr(yDE0p(i - 1))
                        yDE0pp = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(yDE0pp)
                        outputFileS.WriteLine("11")
                        Folha1.virg.Text = CStr((-1) * xDE0p(i))
                        xDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(xDE0ppa)
                        outputFileS.WriteLine("21")
                        Folha1.virg.Text = CStr(yDE0p(i))
                        yDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(yDE0ppa)
                        outputFileS.WriteLine("31")
                        outputFileS.WriteLine("0.0")

                    End If

                    ' transp1 and transp2 keep point i − 1 from the pass that is ending. On the
                    ' clamp exit this is the last involute point above the base circle, where the
                    ' wheel 1 trochoid later starts its first segment. After a full loop they hold
                    ' step DivF − 1.
                    Definicoes.transp1 = xDE0p(i - 1)
                    Definicoes.transp2 = yDE0p(i - 1)

                    If teste = 1 Then
                        ' With PerfGer unchecked, two fillet arcs and a radial line to the root
                        ' circle close the flank here. With it checked nothing is drawn here, and
                        ' the section after the reference circles completes the profile.
                        If Folha1.PerfGer.Checked = False Then

                            'desenha o resto da evolvente na circunferência interior caso designer seja menor do que o limite do perfil gerado pela cremalheira para desenho de um dente

                            Dim raio3gap As Double
                            ' alfa2p is the polar angle of the base-circle point measured from the
                            ' y axis (atan of x/y). The root point is placed on the DI1 circle at
                            ' the same angle, so the line joining the two is radial.
                            Dim alfa2p As Double

                            ' The flank point is kept before slot DivF takes the root point, since i may
                            ' be DivF.
                            Dim xflanco As Double = xDE0p(i)
                            Dim yflanco As Double = yDE0p(i)
                            alfa2p = Math.Atan(xDE0p(i) / yDE0p(i))
                            ' This root point at radius DI1/2 is what the list and the radial line
                            ' below use as the end of the flank.
                            xDE0p(Definicoes.DivF) = Definicoes.DI1 / 2 * Math.Sin(alfa2p)
                            yDE0p(Definicoes.DivF) = Definicoes.DI1 / 2 * Math.Cos(alfa2p)

                            ' raio3gap is the root radius plus RP1. The fillet centre is taken at
                            ' that radius along alfa2p and then moved RP1 at right angles, toward
                            ' larger polar angle, away from the tooth. Its offset from the root
                            ' point is RP1·(sin a + cos a, cos a − sin a), with a = alfa2p.
                            raio3gap = Definicoes.DI1 / 2 + Definicoes.RP1
                            Dim alfa2p1 As Double
                            Dim alfa2p2 As Double
                            Dim alfa2p3 As Double
                            Dim alfa2p4 As Double

                            ' alfa2p1 and alfa2p2 place a point at radius raio3gap along alfa2p;
                            ' alfa2p3 and alfa2p4 are the RP1 step at right angles that is added
                            ' to it.
                            alfa2p1 = raio3gap * Math.Sin(alfa2p)
                            alfa2p2 = raio3gap * Math.Cos(alfa2p)
                            alfa2p3 = Definicoes.RP1 * Math.Cos(alfa2p)
                            alfa2p4 = Definicoes.RP1 * Math.Sin(alfa2p)

                            Dim alfa2x As Double
                            Dim alfa2y As Double
                            ' (alfa2x, alfa2y) is the right-hand fillet centre; the left one is
                            ' its mirror (−alfa2x, alfa2y).
                            alfa2x = alfa2p1 + alfa2p3
                            alfa2y = alfa2p2 - alfa2p4

                            Dim i2start As Double
                            Dim i2stop As Double
                            Dim i2start1 As Double
                            Dim i2stop1 As Double

                            ' DXF arc angles are degrees counter-clockwise from +x. The left arc
                            ' reuses the right arc's angles reflected across the y axis, which
                            ' maps θ to 180 − θ and reverses the sweep, so start and end swap.
                            ' With a = alfa2p and t the centre's angle from the y axis, 180 − a
                            ' becomes 360 + a and 270 − t becomes 270 + t.
                            i2start = 180 - alfa2p * 180 / Math.PI
                            i2start1 = 270 - Math.Atan(alfa2x / alfa2y) * 180 / Math.PI

                            i2stop = 270 + Math.Atan(alfa2x / alfa2y) * 180 / Math.PI
                            i2stop1 = 360 + alfa2p * 180 / Math.PI

                            Dim perfgerdente As Double
                            ' perfgerdente is half the angular pitch in degrees (Z1 = 20 gives
                            ' 9°). If the fillet centre lies farther than that from the y axis, it
                            ' is past the division line toward the next tooth. The user is then
                            ' warned through a modal message box, but the arcs are still written.
                            perfgerdente = 360 / (2 * Definicoes.Z1)
                            If perfgerdente < Math.Atan(alfa2x / alfa2y) * 180 / Math.PI Then MsgBox("ATENÇÃO: Raio do pé do dente muito grande para roda 1")

                            ' ARC entity: 330 owner, 100 subclass markers, 10/20/30 centre, 40
                            ' radius RP1, 50/51 start and end angles in degrees.
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr(alfa2x)
                            Dim alfa2xp As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(alfa2xp)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(alfa2y)
                            Dim alfa2yp As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(alfa2yp)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP1)
                            Dim dfuroo As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(dfuroo)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(i2start)
                            Dim i1b As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(i1b)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(i2start1)
                            Dim i1c As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(i1c)

                            'second arc
                            outputFileS.WriteLine("0")
                            ' Mirror arc: same radius and centre height, centre x negated, and the
                            ' reflected angles worked out above.
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr(-1 * alfa2x)
                            Dim alfa2xn As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(alfa2xn)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(alfa2y)
                            Dim alfa2yn As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(alfa2yn)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP1)
                            Dim dfuroon As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(dfuroon)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(i2stop)
                            Dim i2bn As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(i2bn)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(i2stop1)
                            Dim i2cn As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(i2cn)

                            ' The root point follows the flank points in the list, so the wheel 1
                            ' section ends at the root circle.
                            Folha1.virg.Text = CStr(xDE0p(Definicoes.DivF))
                            xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                            Folha1.virg.Text = CStr(yDE0p(Definicoes.DivF))
                            yDE0pp = Replace(Folha1.virg.Text, ",", ".")
                            pntlista = pntlista & xDE0pp & "," & yDE0pp & Environment.NewLine

                            ' When the clamp happens on step 1, only the arcs are drawn, without
                            ' the radial line from the base circle to the root.
                            If i > 1 Then
                                'desenha evolvente
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("LINE")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("10")
                                Folha1.virg.Text = CStr(xflanco)
                                xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xDE0pp)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(yflanco)
                                yDE0pp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(yDE0pp)
                                outputFileS.WriteLine("11")
                                Folha1.virg.Text = CStr(xDE0p(Definicoes.DivF))
                                xDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xDE0ppa)
                                outputFileS.WriteLine("21")
                                Folha1.virg.Text = CStr(yDE0p(Definicoes.DivF))
                                Dim yDE0abd As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(yDE0abd)
                                outputFileS.WriteLine("31")
                                outputFileS.WriteLine("0.0")
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("LINE")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("10")
                                Folha1.virg.Text = CStr((-1) * xflanco)
                                xDE0pp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xDE0pp)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(yflanco)
                                yDE0pp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(yDE0pp)
                                outputFileS.WriteLine("11")
                                Folha1.virg.Text = CStr((-1) * (xDE0p(Definicoes.DivF)))
                                xDE0ppa = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xDE0ppa)
                                outputFileS.WriteLine("21")
                                Folha1.virg.Text = CStr(yDE0p(Definicoes.DivF))
                                yDE0abd = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(yDE0abd)
                                outputFileS.WriteLine("31")
                                outputFileS.WriteLine("0.0")

                            End If

                        End If
                        ' Ends the flank loop on the clamped step whether or not a fillet was
                        ' drawn. Array slots after i keep their default 0, except slot DivF when
                        ' the fillet branch wrote the root point there.
                        Exit For
                    End If

                Next i

                'LISTA DE PONTOS
                LOGform.Lista_de_pontos.Text = pntlista
                'roda dois segundo teste
                If Folha1.Roda2sim.Checked Then

                    ' Wheel 2 repeats the wheel 1 computation with DB2, DP2, X2, Z2, DE2 and DI2.
                    ' Its list lines are unshifted, while every DXF x value is moved right by
                    ' ECReal.
                    pntlista = pntlista & " Dados da roda 2 " & Environment.NewLine

                    ' DIp(0) holds DE2, so wheel 2 also starts at its tip. A DE2 below DB2 makes
                    ' the arccosine NaN here.
                    inv_alfaf = Definicoes.DB2 / DIp(0)
                    alfaf = Math.Acos(inv_alfaf) 'valor em radianos
                    inv_alfa = Math.Tan(alfaf) - alfaf

                    alfabeta = Math.Atan(Math.Tan(Definicoes.Betarad) * (DIp(0) / Definicoes.DP2)) 'alfa beta pela formula do modulo
                    invert_alfabeta = Math.Tan(alfabeta) - alfabeta

                    'Inicio no outro lado por causa da dir de rotação
                    betafim = (Math.PI + 4 * Definicoes.X2 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z2 * 2) + Definicoes.evoapf - inv_alfa

                    ' Same tip-point formula as wheel 1, with betafim built from X2 and Z2.
                    xDIp(0) = DIp(0) * (Math.Sin(betafim * Math.Cos(alfabeta) ^ 3) / Math.Cos(alfabeta) ^ 2) / 2
                    yDIp(0) = DIp(0) * Math.Cos(betafim) / 2

                    xDIp(0) = xDIp(0) / Math.Cos(Definicoes.Betarad * Definicoes.TransNorm)
                    Dim xDI0pp As String
                    Dim yDI0pp As String

                    ' The wheel 2 tip point opens its list section.
                    xDI0pp = CStr(xDIp(0))
                    yDI0pp = CStr(yDIp(0))
                    xDI0pp = Replace(xDI0pp, ",", ".")
                    yDI0pp = Replace(yDI0pp, ",", ".")

                    pntlista = pntlista & xDI0pp & "," & yDI0pp & Environment.NewLine

                    ' Steps by XDII2 = (DE2 − DI2)/DivF, so DivF sets the resolution of both
                    ' wheels.
                    For i As Integer = 1 To Definicoes.DivF
                        DIp(i) = DIp(0) - XDII2 * i

                        ' Clamp to the base circle as for wheel 1. The point lands on DB2/2, and
                        ' teste2 ends the loop after this pass.
                        If DIp(i) < Definicoes.DB2 Then
                            DIp(i) = Definicoes.DB2
                            teste2 = 1
                        End If

                        ' Same pressure angle and involute function as for wheel 1, now taken
                        ' against DB2.
                        inv_alfaf = Definicoes.DB2 / DIp(i)
                        alfaf = Math.Acos(inv_alfaf) 'valor em radianos
                        inv_alfa = Math.Tan(alfaf) - alfaf

                        alfabeta = Math.Atan(Math.Tan(Definicoes.Betarad) * (DIp(i) / Definicoes.DP2)) 'alfa beta pela formula do modulo
                        invert_alfabeta = Math.Tan(alfabeta) - alfabeta

                        betafim = (Math.PI + 4 * Definicoes.X2 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z2 * 2) + Definicoes.evoapf - inv_alfa

                        ' Wheel 2 coordinates are computed about the origin like wheel 1; ECReal
                        ' is never stored in the arrays.
                        xDIp(i) = DIp(i) * (Math.Sin(betafim * Math.Cos(alfabeta) ^ 3) / Math.Cos(alfabeta) ^ 2) / 2
                        yDIp(i) = DIp(i) * Math.Cos(betafim) / 2

                        xDIp(i) = xDIp(i) / Math.Cos(Definicoes.Betarad * Definicoes.TransNorm)
                        Folha1.virg.Text = CStr(xDIp(i))

                        xDI0pp = Replace(Folha1.virg.Text, ",", ".")
                        Folha1.virg.Text = CStr(yDIp(i))
                        yDI0pp = Replace(Folha1.virg.Text, ",", ".")

                        ' Unshifted point i goes into the list; only the DXF output receives
                        ' ECReal.
                        pntlista = pntlista & xDI0pp & "," & yDI0pp & Environment.NewLine

                        If i >= 1 Then
                            'desenha evolvente
                            outputFileS.WriteLine("0")
                            ' Segment and mirror, both shifted by ECReal. The mirror uses −x +
                            ' ECReal, a reflection about the vertical line x = ECReal, where the
                            ' wheel 2 circles are centred.
                            outputFileS.WriteLine("LINE")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr(xDIp(i - 1) + Definicoes.ECReal)
                            xDI0pp = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(xDI0pp)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(yDIp(i - 1))
                            yDI0pp = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(yDI0pp)
                            outputFileS.WriteLine("11")
                            Folha1.virg.Text = CStr(xDIp(i) + Definicoes.ECReal)
                            Dim xDIppa As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(xDIppa)
                            outputFileS.WriteLine("21")
                            Folha1.virg.Text = CStr(yDIp(i))
                            Dim yDIppa As String = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(yDIppa)
                            outputFileS.WriteLine("31")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("LINE")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr((-1) * xDIp(i - 1) + Definicoes.ECReal)
                            xDI0pp = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(xDI0pp)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(yDIp(i - 1))
                            yDI0pp = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(yDI0pp)
                            outputFileS.WriteLine("11")
                            Folha1.virg.Text = CStr((-1) * xDIp(i) + Definicoes.ECReal)
                            xDIppa = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(xDIppa)
                            outputFileS.WriteLine("21")
                            Folha1.virg.Text = CStr(yDIp(i))
                            yDIppa = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(yDIppa)
                            outputFileS.WriteLine("31")
                            outputFileS.WriteLine("0.0")
                        End If

                        ' transp3 and transp4 give the wheel 2 trochoid its starting point,
                        ' unshifted; ECReal is added when that point is written.
                        Definicoes.transp3 = xDIp(i - 1)
                        Definicoes.transp4 = yDIp(i - 1)

                        If teste2 = 1 Then
                            ' PerfGer2 makes the same choice for wheel 2 that PerfGer makes for
                            ' wheel 1.
                            If Folha1.PerfGer2.Checked = False Then
                                'desenha o resto da evolvente na circunferência interior caso designer seja menor do que o limite do perfil gerado pela cremalheira para desenho de um dente
                                Dim raio3gap As Double
                                ' Same fillet construction as wheel 1 with DI2 and RP2, computed
                                ' about the origin. ECReal is added only when centres and line
                                ' ends are written.
                                Dim alfa2p As Double

                                ' The flank point is kept before slot DivF takes the root point, since i may
                                ' be DivF.
                                Dim xflanco As Double = xDIp(i)
                                Dim yflanco As Double = yDIp(i)
                                alfa2p = Math.Atan(xDIp(i) / yDIp(i))
                                ' The root point is placed on the DI2 circle at the flank point's
                                ' angle and stored unshifted in slot DivF.
                                xDIp(Definicoes.DivF) = Definicoes.DI2 / 2 * Math.Sin(alfa2p)
                                yDIp(Definicoes.DivF) = Definicoes.DI2 / 2 * Math.Cos(alfa2p)

                                raio3gap = Definicoes.DI2 / 2 + Definicoes.RP2
                                Dim alfa2p1 As Double
                                Dim alfa2p2 As Double
                                Dim alfa2p3 As Double
                                Dim alfa2p4 As Double

                                alfa2p1 = raio3gap * Math.Sin(alfa2p)
                                alfa2p2 = raio3gap * Math.Cos(alfa2p)
                                alfa2p3 = Definicoes.RP2 * Math.Cos(alfa2p)
                                alfa2p4 = Definicoes.RP2 * Math.Sin(alfa2p)

                                Dim alfa2x As Double
                                Dim alfa2y As Double
                                ' Right fillet centre for wheel 2 before the shift. The warning
                                ' below compares its angle with half the wheel 2 pitch.
                                alfa2x = alfa2p1 + alfa2p3
                                alfa2y = alfa2p2 - alfa2p4

                                Dim i2start As Double
                                Dim i2stop As Double
                                Dim i2start1 As Double
                                Dim i2stop1 As Double

                                i2start = 180 - alfa2p * 180 / Math.PI
                                i2start1 = 270 - Math.Atan(alfa2x / alfa2y) * 180 / Math.PI

                                i2stop = 270 + Math.Atan(alfa2x / alfa2y) * 180 / Math.PI
                                i2stop1 = 360 + alfa2p * 180 / Math.PI

                                Dim perfgerdente As Double
                                perfgerdente = 360 / (2 * Definicoes.Z2)
                                ' Checks wheel 2 against its own half pitch, 360/(2·Z2) degrees.
                                If perfgerdente < Math.Atan(alfa2x / alfa2y) * 180 / Math.PI Then MsgBox("ATENÇÃO: Raio do pé do dente muito grande para roda 2")

                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("ARC")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")      'HANDLE no.
                                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbEntity")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")        ' layer
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbCircle")
                                outputFileS.WriteLine("10")
                                ' The right centre is shifted by ECReal. The angles need no
                                ' change, because a translation does not rotate the arc.
                                Folha1.virg.Text = CStr(alfa2x + Definicoes.ECReal)
                                Dim alfa2xp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(alfa2xp)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(alfa2y)
                                Dim alfa2yp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(alfa2yp)
                                outputFileS.WriteLine("30")
                                outputFileS.WriteLine("0.0")
                                outputFileS.WriteLine("40")
                                Folha1.virg.Text = CStr(Definicoes.RP2)
                                Dim dfuroo As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(dfuroo)
                                outputFileS.WriteLine("50")
                                Folha1.virg.Text = CStr(i2start)
                                Dim i1b As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(i1b)
                                outputFileS.WriteLine("51")
                                Folha1.virg.Text = CStr(i2start1)
                                Dim i1c As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(i1c)

                                'second arc
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("ARC")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")      'HANDLE no.
                                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbEntity")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")        ' layer
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbCircle")
                                outputFileS.WriteLine("10")
                                ' The left centre is the reflection about x = ECReal: −alfa2x +
                                ' ECReal.
                                Folha1.virg.Text = CStr(-1 * alfa2x + Definicoes.ECReal)
                                Dim alfa2xn As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(alfa2xn)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(alfa2y)
                                Dim alfa2yn As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(alfa2yn)
                                outputFileS.WriteLine("30")
                                outputFileS.WriteLine("0.0")
                                outputFileS.WriteLine("40")
                                Folha1.virg.Text = CStr(Definicoes.RP2)
                                Dim dfuroon As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(dfuroon)
                                outputFileS.WriteLine("50")
                                Folha1.virg.Text = CStr(i2stop)
                                Dim i2bn As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(i2bn)
                                outputFileS.WriteLine("51")
                                Folha1.virg.Text = CStr(i2stop1)
                                Dim i2cn As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(i2cn)

                                ' Root point added to the list unshifted, formatted inline rather
                                ' than through virg.
                                pntlista = pntlista & Replace(CStr(xDIp(Definicoes.DivF)), ",", ".") & "," & Replace(CStr(yDIp(Definicoes.DivF)), ",", ".") & Environment.NewLine

                                ' Radial line from the saved flank point to the root point, then
                                ' its mirror. It is drawn only when the clamp came after step 1.
                                If i > 1 Then
                                    'desenha evolvente
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("LINE")
                                    outputFileS.WriteLine("5")
                                    outputFileS.WriteLine("76")
                                    outputFileS.WriteLine("8")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("10")
                                    ' Starts from the saved flank point, shifted by ECReal.
                                    Folha1.virg.Text = CStr(xflanco + Definicoes.ECReal)
                                    Dim xDIp0pa As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xDIp0pa)
                                    outputFileS.WriteLine("20")
                                    Folha1.virg.Text = CStr(yflanco)
                                    Dim yDIp0pa As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(yDIp0pa)
                                    outputFileS.WriteLine("11")
                                    Folha1.virg.Text = CStr(xDIp(Definicoes.DivF) + Definicoes.ECReal)
                                    Dim xDI0abd As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xDI0abd)
                                    outputFileS.WriteLine("21")
                                    Folha1.virg.Text = CStr(yDIp(Definicoes.DivF))
                                    Dim yDI0abd As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(yDI0abd)
                                    outputFileS.WriteLine("31")
                                    outputFileS.WriteLine("0.0")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("LINE")
                                    outputFileS.WriteLine("5")
                                    outputFileS.WriteLine("76")
                                    outputFileS.WriteLine("8")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("10")
                                    Folha1.virg.Text = CStr((-1) * xflanco + Definicoes.ECReal)
                                    Dim xDIp0pan As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xDIp0pan)
                                    outputFileS.WriteLine("20")
                                    Folha1.virg.Text = CStr(yflanco)
                                    Dim yDIp0pan As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(yDIp0pan)
                                    outputFileS.WriteLine("11")
                                    Folha1.virg.Text = CStr((-1) * xDIp(Definicoes.DivF) + Definicoes.ECReal)
                                    Dim xDI0abdn As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xDI0abdn)
                                    outputFileS.WriteLine("21")
                                    Folha1.virg.Text = CStr(yDIp(Definicoes.DivF))
                                    Dim yDI0abdn As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(yDI0abdn)
                                    outputFileS.WriteLine("31")
                                    outputFileS.WriteLine("0.0")

                                End If

                            End If
                            ' Leaves the wheel 2 loop on the clamped step, like the wheel 1 exit.
                            Exit For
                        End If

                    Next i
                End If

                'desenho do diametro de entrada
                outputFileS.WriteLine("0")
                ' Wheel 1 reference circles, centred at the origin. Outside and root diameters use
                ' colour 4 (cyan) and the base diameter colour 3 (green), as the legend at the end
                ' lists; group 62 sets the colour number.
                outputFileS.WriteLine("CIRCLE")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("76")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("4")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbCircle")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                Folha1.virg.Text = CStr(Definicoes.DE1 / 2)
                Dim raio3 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raio3)

                'novo desenho do diametro interno
                outputFileS.WriteLine("0")
                ' Root circle, radius DI1/2.
                outputFileS.WriteLine("CIRCLE")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("76")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("4")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbCircle")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                Folha1.virg.Text = CStr(Definicoes.DI1 / 2)
                Dim raio1 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raio1)

                'novo desenho do diametro de base interno
                outputFileS.WriteLine("0")
                ' Base circle, where the flank stops when the clamp occurs.
                outputFileS.WriteLine("CIRCLE")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("76")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("3")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbCircle")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                ' Radius DB1/2; with colour 3 this is the green circle in the legend.
                Folha1.virg.Text = CStr(Definicoes.DB1 / 2)
                Dim raio2 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raio2)

                'novo desenho do primeiro espaço do dente
                aalfa = 360 / (Definicoes.Z1 * 2) * Math.PI / 180
                ' aalfa is half the angular pitch in radians. Two blue (colour 5) lines run from
                ' the centre to the root circle at ±aalfa from the y axis, between this tooth and
                ' its neighbours. Example: Z1 = 20 and DI1 = 90 give 9° and end points (±7.04,
                ' 44.45).
                Dim xaa As Double
                Dim yaa As Double
                xaa = Definicoes.DI1 / 2 * Math.Sin(aalfa)
                yaa = Definicoes.DI1 / 2 * Math.Cos(aalfa)
                outputFileS.WriteLine("0")
                outputFileS.WriteLine("LINE")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("76")      'HANDLE no.
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")  ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("10")
                ' End on the root circle; the other end is the origin, given by 11/21 = 0.0.
                Folha1.virg.Text = CStr(xaa)
                Dim raioi As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raioi)
                outputFileS.WriteLine("20")
                Folha1.virg.Text = CStr(yaa)
                Dim raiof As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raiof)
                outputFileS.WriteLine("11")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("21")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("31")
                outputFileS.WriteLine("0.0")

                ' Negating x gives the left division line; both lines share the same y.
                xaa = -1 * xaa
                outputFileS.WriteLine("0")
                outputFileS.WriteLine("LINE")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("76")      'HANDLE no.
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")  ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("10")
                Folha1.virg.Text = CStr(xaa)
                Dim raiois As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raiois)
                outputFileS.WriteLine("20")
                Folha1.virg.Text = CStr(yaa)
                Dim raiofs As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(raiofs)
                outputFileS.WriteLine("11")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("21")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("31")
                outputFileS.WriteLine("0.0")

                'novo espaço dente do outro circulo
                If Folha1.Roda2sim.Checked Then
                    ' Wheel 2 circles use the same colours as wheel 1, centred at (ECReal, 0)
                    ' through group 10.
                    outputFileS.WriteLine("0")
                    outputFileS.WriteLine("CIRCLE")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("76")      'HANDLE no.
                    outputFileS.WriteLine("330")            ' no. da entidade do bloco
                    outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbEntity")
                    outputFileS.WriteLine("8")
                    outputFileS.WriteLine("0")        ' layer
                    outputFileS.WriteLine("62")
                    outputFileS.WriteLine("4")
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbCircle")
                    outputFileS.WriteLine("10")
                    ' ECReal is formatted directly here, without the virg box, but with the same
                    ' comma replacement.
                    outputFileS.WriteLine(Replace(CStr(Definicoes.ECReal), ",", "."))
                    outputFileS.WriteLine("20")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("30")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("40")
                    ' Outside, root and base circles of wheel 2 follow in that order, with radii
                    ' DE2/2, DI2/2 and DB2/2.
                    Folha1.virg.Text = CStr(Definicoes.DE2 / 2)
                    Dim raio3s As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(raio3s)
                    outputFileS.WriteLine("0")
                    outputFileS.WriteLine("CIRCLE")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("76")      'HANDLE no.
                    outputFileS.WriteLine("330")            ' no. da entidade do bloco
                    outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbEntity")
                    outputFileS.WriteLine("8")
                    outputFileS.WriteLine("0")        ' layer
                    outputFileS.WriteLine("62")
                    outputFileS.WriteLine("4")
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbCircle")
                    outputFileS.WriteLine("10")
                    outputFileS.WriteLine(Replace(CStr(Definicoes.ECReal), ",", "."))
                    outputFileS.WriteLine("20")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("30")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("40")
                    Folha1.virg.Text = CStr(Definicoes.DI2 / 2)
                    Dim raio1s As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(raio1s)
                    outputFileS.WriteLine("0")
                    outputFileS.WriteLine("CIRCLE")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("76")      'HANDLE no.
                    outputFileS.WriteLine("330")            ' no. da entidade do bloco
                    outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbEntity")
                    outputFileS.WriteLine("8")
                    outputFileS.WriteLine("0")        ' layer
                    outputFileS.WriteLine("62")
                    outputFileS.WriteLine("3")
                    outputFileS.WriteLine("100")
                    outputFileS.WriteLine("AcDbCircle")
                    outputFileS.WriteLine("10")
                    outputFileS.WriteLine(Replace(CStr(Definicoes.ECReal), ",", "."))
                    outputFileS.WriteLine("20")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("30")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("40")
                    Folha1.virg.Text = CStr(Definicoes.DB2 / 2)
                    Dim raio2s As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(raio2s)

                    'novo desenho do primeiro espaço do dente
                    Dim aalfa2 As Double
                    ' Half pitch of wheel 2 in radians. Its division lines run from (ECReal, 0) to
                    ' the root circle at ±aalfa2.
                    aalfa2 = 360 / (Definicoes.Z2 * 2) * Math.PI / 180
                    Dim xaa2 As Double
                    Dim yaa2 As Double
                    xaa2 = Definicoes.DI2 / 2 * Math.Sin(aalfa2)
                    yaa2 = Definicoes.DI2 / 2 * Math.Cos(aalfa2)

                    outputFileS.WriteLine("0")
                    outputFileS.WriteLine("LINE")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("76")      'HANDLE no.
                    outputFileS.WriteLine("8")
                    outputFileS.WriteLine("0")  ' layer
                    outputFileS.WriteLine("62")
                    outputFileS.WriteLine("5")

                    outputFileS.WriteLine("10")
                    ' Right division line, from the root circle to the wheel 2 centre.
                    Folha1.virg.Text = CStr(xaa2 + Definicoes.ECReal)
                    Dim xaa2pr As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(xaa2pr)
                    outputFileS.WriteLine("20")
                    Folha1.virg.Text = CStr(yaa2)
                    Dim yaa2pr As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(yaa2pr)
                    outputFileS.WriteLine("11")
                    Folha1.virg.Text = CStr(Definicoes.ECReal)
                    xaa2pr = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(xaa2pr)
                    outputFileS.WriteLine("21")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("31")
                    outputFileS.WriteLine("0.0")

                    ' The left line negates x before adding ECReal, so the reflection is about x =
                    ' ECReal.
                    xaa2 = -1 * xaa2
                    outputFileS.WriteLine("0")
                    outputFileS.WriteLine("LINE")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("76")      'HANDLE no.
                    outputFileS.WriteLine("8")
                    outputFileS.WriteLine("0")  ' layer
                    outputFileS.WriteLine("62")
                    outputFileS.WriteLine("5")
                    outputFileS.WriteLine("10")
                    Folha1.virg.Text = CStr(xaa2 + Definicoes.ECReal)
                    Dim xaa2pr2 As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(xaa2pr2)
                    outputFileS.WriteLine("20")
                    Folha1.virg.Text = CStr(yaa2)
                    Dim yaa2pr2 As String = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(yaa2pr2)
                    outputFileS.WriteLine("11")
                    Folha1.virg.Text = CStr(Definicoes.ECReal)
                    xaa2pr2 = Replace(Folha1.virg.Text, ",", ".")
                    outputFileS.WriteLine(xaa2pr2)
                    outputFileS.WriteLine("21")
                    outputFileS.WriteLine("0.0")
                    outputFileS.WriteLine("31")
                    outputFileS.WriteLine("0.0")

                End If

                'percurso da ferramenta

                'caso seja preciso desenhar a ferramenta..

                If Folha1.PerfGer.Checked Then 'assinalado desenhou dente com ferramenta, pelo que o perfil de trocoide é reutilizado e repetido para ver a interferencia
                    ' The trochoid is drawn only when the flank reached the base circle (teste =
                    ' 1) and the base radius exceeds the root radius by more than RP1. Otherwise a
                    ' single arc of radius RP1 is fitted. Example: DB1 = 80, DI1 = 74, RP1 = 1
                    ' gives (80 − 74)/2 = 3 > 1, so the trochoid path is taken.
                    If teste = 1 Then 'toca no primeiro espaço dentro da inferencia e ver
                        If (Definicoes.DB1 - Definicoes.DI1) / 2 > Definicoes.RP1 Then
                            ' Clears trococoord and copies wheel 1 data into the shared troc
                            ' fields that the loop reads. The wheel 2 block later overwrites these
                            ' fields, so each wheel's sampling must run right after its own
                            ' assignments.
                            Definicoes.trococoord = ""
                            Definicoes.Mtroc = Definicoes.Mn
                            Definicoes.Ztroc = Definicoes.Z1
                            Definicoes.dtroc = Definicoes.DP1
                            Definicoes.dftroc = Definicoes.DI1
                            Definicoes.dbtroc = Definicoes.DB1
                            Definicoes.atroc = Definicoes.Alfa
                            Definicoes.btroc = Definicoes.Beta
                            Definicoes.sntroc = Definicoes.SSo1
                            Definicoes.rktroc = Definicoes.RP1
                            'preenche valores do rho na letra trocoide
                            Definicoes.rtptroc(1) = Definicoes.dbtroc / 2
                            ' The trochoid is sampled from the base radius rtptroc(1) down to
                            ' rtptroc(16) = root radius + RP1. With the example above these are 40
                            ' and 38.
                            Definicoes.rtptroc(16) = Definicoes.dftroc / 2 + Definicoes.rktroc
                            Dim dxtroc As Double
                            ' DCtroc starts one step below rtptroc(1), and the loop subtracts
                            ' another step before first use. The sampled radii therefore run from
                            ' rtptroc(1) − 2·dxtroc downward, and the clamp holds the last two at
                            ' rtptroc(16). Example: 40 and 38 give dxtroc = 0.125 and radii 39.75,
                            ' 39.625, …, 38, 38.
                            dxtroc = (Definicoes.rtptroc(1) - Definicoes.rtptroc(16)) / 16
                            Definicoes.DCtroc = Definicoes.rtptroc(1) - dxtroc
                            Definicoes.Xexptroc = Math.Log(Definicoes.rtptroc(1) - Definicoes.rtptroc(16) + 1) / 15

                            Dim qtroc As Integer
                            For qtroc = 1 To 16
                                Definicoes.DCtroc = Definicoes.DCtroc - dxtroc
                                If Definicoes.DCtroc < Definicoes.rtptroc(16) Then Definicoes.DCtroc = Definicoes.rtptroc(16)
                                ' cvtroc is the pitch radius minus (root radius + RP1), so dtroc/2
                                ' − cvtroc equals rtptroc(16). avtroc = acos(rtptroc(16)/DCtroc)
                                ' is therefore defined, since DCtroc never drops below
                                ' rtptroc(16), and it is 0 on the last samples.
                                Definicoes.cvtroc = Definicoes.dtroc / 2 - Definicoes.dftroc / 2 - Definicoes.rktroc
                                Definicoes.avtroc = Math.Acos((Definicoes.dtroc / 2 - Definicoes.cvtroc) / Definicoes.DCtroc)
                                Definicoes.phitroc = (Definicoes.cvtroc * Math.Tan(Definicoes.avtroc)) / (Definicoes.dtroc / 2) - Math.Tan(Definicoes.avtroc) + Definicoes.avtroc
                                ' cptroc is 0 when DCtroc equals rtptroc(16). The Double division
                                ' in ytttroc then yields infinity rather than an exception. For
                                ' DCtroc below the pitch radius the numerator is positive, so
                                ' Math.Atan gives π/2 and rfttroc reduces to |DCtroc − rktroc|.
                                Definicoes.cptroc = Math.Sqrt(Definicoes.DCtroc ^ 2 - (Definicoes.dtroc / 2 - Definicoes.cvtroc) ^ 2)
                                Definicoes.ytttroc = Math.Atan((Definicoes.dtroc / 2 - Definicoes.cvtroc - Definicoes.DCtroc ^ 2 / (Definicoes.dtroc / 2)) / Definicoes.cptroc)
                                Definicoes.rfttroc = Math.Sqrt(Definicoes.DCtroc ^ 2 + Definicoes.rktroc * (Definicoes.rktroc - 2 * Definicoes.DCtroc * Math.Sin(Definicoes.ytttroc)))
                                ' yfttroc adds phitroc to the atan term. phifttroc below subtracts
                                ' it from π/Ztroc − T2troc/(dtroc/2).
                                Definicoes.yfttroc = Math.Atan(Math.Cos(Definicoes.ytttroc) / (Definicoes.DCtroc / Definicoes.rktroc - Math.Sin(Definicoes.ytttroc))) + Definicoes.phitroc
                                ' Tttroc is the circular pitch dtroc·π/Ztroc minus sntroc. atroc
                                ' is in degrees and is converted to radians inside the tangents of
                                ' T2troc.
                                Definicoes.Tttroc = Definicoes.dtroc * Math.PI / Definicoes.Ztroc - Definicoes.sntroc
                                Definicoes.T2troc = Definicoes.Tttroc / 2 - (Definicoes.dtroc / 2 - Definicoes.dftroc / 2) * Math.Tan(Definicoes.atroc * Math.PI / 180) - Math.Tan(1 / 4 * Math.PI - 1 / 2 * Math.PI * Math.Tan(Definicoes.atroc * Math.PI / 180) / Math.PI) * (Definicoes.rktroc)
                                ' The 180/π and π/180 factors cancel, leaving phifttroc in radians
                                ' for Math.Sin and Math.Cos. It is the sample's angle from the y
                                ' axis, so x = r·sin and y = r·cos, as for the flank points.
                                Definicoes.phifttroc = 180 / Math.PI * (Math.PI / Definicoes.Ztroc - Definicoes.T2troc / (Definicoes.dtroc / 2) - Definicoes.yfttroc) * Math.PI / 180
                                Definicoes.xcoordtroc(qtroc) = Definicoes.rfttroc * Math.Sin(Definicoes.phifttroc)
                                Definicoes.ycoordtroc(qtroc) = Definicoes.rfttroc * Math.Cos(Definicoes.phifttroc)
                                ' trococoord is a shared field: wheel 1 clears it above, and wheel
                                ' 2 appends to it.
                                Definicoes.trococoord = Definicoes.trococoord & Definicoes.xcoordtroc(qtroc) & "," & Definicoes.ycoordtroc(qtroc) & Environment.NewLine
                                'desenha linha

                                outputFileS.WriteLine("0")
                                ' Yellow (colour 2) segment from the previous sample to this one.
                                ' For qtroc = 1 the previous point is transp1/transp2, the last
                                ' involute point above the base circle, so the trochoid joins the
                                ' drawn flank. The next LINE is its mirror across the y axis.
                                outputFileS.WriteLine("LINE")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("62")
                                outputFileS.WriteLine("2")
                                outputFileS.WriteLine("10")
                                If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp1) Else Folha1.virg.Text = CStr(Definicoes.xcoordtroc(qtroc - 1))
                                Dim xcoordtrocpp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xcoordtrocpp)
                                outputFileS.WriteLine("20")
                                If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp2) Else Folha1.virg.Text = CStr(Definicoes.ycoordtroc(qtroc - 1))
                                Dim ycoordtrocpp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(ycoordtrocpp)
                                outputFileS.WriteLine("11")
                                Folha1.virg.Text = CStr(Definicoes.xcoordtroc(qtroc))
                                Dim xcoordtrocp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xcoordtrocp)
                                outputFileS.WriteLine("21")
                                Folha1.virg.Text = CStr(Definicoes.ycoordtroc(qtroc))
                                Dim ycoordtrocp As String = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(ycoordtrocp)
                                outputFileS.WriteLine("31")
                                outputFileS.WriteLine("0.0")

                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("LINE")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("62")
                                outputFileS.WriteLine("2")
                                outputFileS.WriteLine("10")
                                ' The mirror negates x of the same previous and current points and
                                ' leaves y unchanged.
                                If qtroc = 1 Then Folha1.virg.Text = CStr((-1) * Definicoes.transp1) Else Folha1.virg.Text = CStr((-1) * Definicoes.xcoordtroc(qtroc - 1))
                                xcoordtrocpp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xcoordtrocpp)
                                outputFileS.WriteLine("20")
                                If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp2) Else Folha1.virg.Text = CStr(Definicoes.ycoordtroc(qtroc - 1))
                                ycoordtrocpp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(ycoordtrocpp)
                                outputFileS.WriteLine("11")
                                Folha1.virg.Text = CStr((-1) * Definicoes.xcoordtroc(qtroc))
                                xcoordtrocp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(xcoordtrocp)
                                outputFileS.WriteLine("21")
                                Folha1.virg.Text = CStr(Definicoes.ycoordtroc(qtroc))
                                ycoordtrocp = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(ycoordtrocp)
                                outputFileS.WriteLine("31")
                                outputFileS.WriteLine("0.0")
                            Next
                        Else

                            'começar a interferencia para rodar os valores ASAP

                            Dim ra As Double
                            ' Reached with teste = 1 when (DB1 − DI1)/2 ≤ RP1. ra is the root
                            ' radius plus RP1, and ca is the tangent length from a point at radius
                            ' ra to the base circle. Math.Sqrt returns NaN if ra is below DB1/2.
                            ra = Definicoes.DI1 / 2 + Definicoes.RP1
                            Dim ca As Double
                            ca = Math.Sqrt(ra ^ 2 - (Definicoes.DB1 / 2) ^ 2)

                            Dim e As Double
                            ' e shortens the tangent by RP1. gb is the distance from the origin to
                            ' the point lying e along a base-circle tangent, so cos(cg) =
                            ' (DB1/2)/gb. Example: DB1 = 80, DI1 = 78, RP1 = 2 give ra = 41, ca =
                            ' 9, e = 7, gb = 40.61, ab = 81.21, cg = 0.173 rad.
                            e = ca - Definicoes.RP1
                            Dim cg As Double
                            cg = Math.Atan(e / (Definicoes.DB1 / 2))
                            Dim gb As Double
                            gb = Math.Sqrt(e ^ 2 + (Definicoes.DB1 / 2) ^ 2)
                            Dim ab As Double
                            ab = gb * 2
                            Dim inv_alfaf4 As Double
                            inv_alfaf4 = Definicoes.DB1 / ab

                            Dim alfaf4 As Double
                            Dim inv_alfa4 As Double
                            Dim alfabeta4 As Double
                            Dim invert_alfabeta4 As Double
                            Dim exrot4 As Double

                            ' alfaf4 comes from DB1/ab = (DB1/2)/gb, the same cosine as cg, so the
                            ' two angles are equal.
                            alfaf4 = Math.Acos(inv_alfaf4) 'valor em radianos
                            inv_alfa4 = Math.Tan(alfaf4) - alfaf4
                            alfabeta4 = Math.Atan(Math.Tan(Definicoes.Betarad) * (ab / Definicoes.DP1))
                            invert_alfabeta4 = Math.Tan(alfabeta4) - alfabeta4
                            ' exrot4 follows the betafim formula of the flank loop, so (xev4,
                            ' yev4) lies on the same involute as the drawn flank, at diameter ab.
                            exrot4 = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - inv_alfa4

                            Dim xev4 As Double
                            Dim yev4 As Double
                            Dim angev4 As Double
                            xev4 = ab * (Math.Sin(exrot4 * Math.Cos(alfabeta4) ^ 3) / Math.Cos(alfabeta4) ^ 2) / 2
                            yev4 = ab * Math.Cos(exrot4) / 2
                            ' angev4 is that point's polar angle from the y axis.
                            angev4 = Math.Atan(xev4 / yev4)

                            Dim centrox As Double
                            Dim centroy As Double
                            ' The centre is placed exactly RP1 from the involute point, in
                            ' direction cg − angev4 from +x, so the arc's circle passes through
                            ' that point.
                            centrox = Definicoes.RP1 * Math.Cos(cg - angev4) + xev4
                            centroy = Definicoes.RP1 * Math.Sin(cg - angev4) + yev4

                            Dim angini1, angfim1, angini2, angfim2 As Double
                            ' angini1 = 180 + (cg − angev4)° points from the centre back to the
                            ' involute point. angfim1 = 180 + atan(centroy/centrox)° points from
                            ' the centre toward the origin when centrox is positive. The mirrored
                            ' arc uses 360 minus these values, with start and end swapped by the θ
                            ' → 180 − θ reflection.
                            angini1 = 180 + (cg - angev4) * 180 / Math.PI
                            angfim1 = 180 + Math.Atan(centroy / centrox) * 180 / Math.PI
                            angfim2 = 360 - (cg - angev4) * 180 / Math.PI
                            angini2 = 360 - Math.Atan(centroy / centrox) * 180 / Math.PI

                            Dim arcotxt As String
                            outputFileS.WriteLine("0")
                            ' Right arc, centre (centrox, centroy), radius RP1.
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr(centrox)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(centroy)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(angini1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(angfim1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)

                            'second arc
                            outputFileS.WriteLine("0")
                            ' Mirror arc with centre x negated and the angles from the reflection
                            ' above.
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            Folha1.virg.Text = CStr(-1 * centrox)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(centroy)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(angini2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(angfim2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                        End If
                    Else
                        ' Reached when the flank never hit the base circle (teste = 0), as when
                        ' the root circle lies outside it; the arc is built exactly as above.
                        ' Example: DB1 = 80, DI1 = 86, RP1 = 1 give ra = 44, ca = 18.33, e =
                        ' 17.33, gb = 43.59, ab = 87.19 and cg = alfaf4 = 0.409 rad.
                        Dim ra As Double
                        ra = Definicoes.DI1 / 2 + Definicoes.RP1
                        Dim ca As Double
                        ca = Math.Sqrt(ra ^ 2 - (Definicoes.DB1 / 2) ^ 2)

                        Dim e As Double
                        e = ca - Definicoes.RP1
                        Dim cg As Double
                        cg = Math.Atan(e / (Definicoes.DB1 / 2))
                        Dim gb As Double
                        gb = Math.Sqrt(e ^ 2 + (Definicoes.DB1 / 2) ^ 2)
                        Dim ab As Double
                        ab = gb * 2
                        Dim inv_alfaf4 As Double
                        inv_alfaf4 = Definicoes.DB1 / ab

                        Dim alfaf4 As Double
                        Dim inv_alfa4 As Double
                        Dim alfabeta4 As Double
                        Dim invert_alfabeta4 As Double
                        Dim exrot4 As Double

                        alfaf4 = Math.Acos(inv_alfaf4) 'valor em radianos
                        inv_alfa4 = Math.Tan(alfaf4) - alfaf4
                        alfabeta4 = Math.Atan(Math.Tan(Definicoes.Betarad) * (ab / Definicoes.DP1))
                        invert_alfabeta4 = Math.Tan(alfabeta4) - alfabeta4
                        ' Flank angle at diameter ab, built from X1, Z1 and evoapf in the same way
                        ' as betafim.
                        exrot4 = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - inv_alfa4

                        Dim xev4 As Double
                        Dim yev4 As Double
                        Dim angev4 As Double
                        xev4 = ab * (Math.Sin(exrot4 * Math.Cos(alfabeta4) ^ 3) / Math.Cos(alfabeta4) ^ 2) / 2
                        yev4 = ab * Math.Cos(exrot4) / 2
                        angev4 = Math.Atan(xev4 / yev4)

                        Dim centrox As Double
                        Dim centroy As Double
                        ' Centre at RP1 from the involute point, along cg − angev4 from +x.
                        centrox = Definicoes.RP1 * Math.Cos(cg - angev4) + xev4
                        centroy = Definicoes.RP1 * Math.Sin(cg - angev4) + yev4

                        Dim angini1, angfim1, angini2, angfim2 As Double
                        angini1 = 180 + (cg - angev4) * 180 / Math.PI
                        angfim1 = 180 + Math.Atan(centroy / centrox) * 180 / Math.PI
                        angfim2 = 360 - (cg - angev4) * 180 / Math.PI
                        angini2 = 360 - Math.Atan(centroy / centrox) * 180 / Math.PI

                        Dim arcotxt As String
                        outputFileS.WriteLine("0")
                        outputFileS.WriteLine("ARC")
                        outputFileS.WriteLine("5")
                        outputFileS.WriteLine("76")      'HANDLE no.
                        outputFileS.WriteLine("330")            ' no. da entidade do bloco
                        outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                        outputFileS.WriteLine("100")
                        outputFileS.WriteLine("AcDbEntity")
                        outputFileS.WriteLine("8")
                        outputFileS.WriteLine("0")        ' layer
                        outputFileS.WriteLine("100")
                        outputFileS.WriteLine("AcDbCircle")
                        outputFileS.WriteLine("10")
                        Folha1.virg.Text = CStr(centrox)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("20")
                        Folha1.virg.Text = CStr(centroy)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("30")
                        outputFileS.WriteLine("0.0")
                        outputFileS.WriteLine("40")
                        Folha1.virg.Text = CStr(Definicoes.RP1)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("50")
                        Folha1.virg.Text = CStr(angini1)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("51")
                        Folha1.virg.Text = CStr(angfim1)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)

                        'second arc
                        outputFileS.WriteLine("0")
                        outputFileS.WriteLine("ARC")
                        outputFileS.WriteLine("5")
                        outputFileS.WriteLine("76")      'HANDLE no.
                        outputFileS.WriteLine("330")            ' no. da entidade do bloco
                        outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                        outputFileS.WriteLine("100")
                        outputFileS.WriteLine("AcDbEntity")
                        outputFileS.WriteLine("8")
                        outputFileS.WriteLine("0")        ' layer
                        outputFileS.WriteLine("100")
                        outputFileS.WriteLine("AcDbCircle")
                        outputFileS.WriteLine("10")
                        Folha1.virg.Text = CStr(-1 * centrox)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("20")
                        Folha1.virg.Text = CStr(centroy)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("30")
                        outputFileS.WriteLine("0.0")
                        outputFileS.WriteLine("40")
                        Folha1.virg.Text = CStr(Definicoes.RP1)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("50")
                        Folha1.virg.Text = CStr(angini2)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                        outputFileS.WriteLine("51")
                        Folha1.virg.Text = CStr(angfim2)
                        arcotxt = Replace(Folha1.virg.Text, ",", ".")
                        outputFileS.WriteLine(arcotxt)
                    End If
                End If

                ' Wheel 2 profile finish, only when a second wheel is shown. It repeats the wheel
                ' 1 choices with teste2, DB2, DI2 and RP2, shifting every x by ECReal.
                If Folha1.Roda2sim.Checked Then
                    If Folha1.PerfGer2.Checked Then
                        If teste2 = 1 Then
                            ' Same test as wheel 1: the trochoid is drawn only if the base radius
                            ' exceeds the root radius by more than RP2.
                            If (Definicoes.DB2 - Definicoes.DI2) / 2 > Definicoes.RP2 Then
                                ' Overwrites the troc fields set for wheel 1. trococoord is not
                                ' cleared here, so wheel 2 samples are appended after whatever it
                                ' already holds.
                                Definicoes.Mtroc = Definicoes.Mn
                                Definicoes.Ztroc = Definicoes.Z2
                                Definicoes.dtroc = Definicoes.DP2
                                Definicoes.dftroc = Definicoes.DI2
                                Definicoes.dbtroc = Definicoes.DB2
                                Definicoes.atroc = Definicoes.Alfa
                                Definicoes.btroc = Definicoes.Beta
                                Definicoes.sntroc = Definicoes.SSo2
                                Definicoes.rktroc = Definicoes.RP2
                                'preenche valores do rho na letra trocoide
                                Definicoes.rtptroc(1) = Definicoes.dbtroc / 2
                                ' Sampling limits for wheel 2: base radius DB2/2 and DI2/2 + RP2,
                                ' with the same 16-step spacing and clamp.
                                Definicoes.rtptroc(16) = Definicoes.dftroc / 2 + Definicoes.rktroc
                                Dim dxtroc As Double
                                dxtroc = (Definicoes.rtptroc(1) - Definicoes.rtptroc(16)) / 16
                                Definicoes.DCtroc = Definicoes.rtptroc(1) - dxtroc
                                Definicoes.Xexptroc = Math.Log(Definicoes.rtptroc(1) - Definicoes.rtptroc(16) + 1) / 15

                                Dim qtroc As Integer
                                ' Same sampling and formulas as wheel 1. Results go to xcoordtroc2
                                ' and ycoordtroc2, leaving the wheel 1 arrays as they were.
                                For qtroc = 1 To 16
                                    Definicoes.DCtroc = Definicoes.DCtroc - dxtroc
                                    If Definicoes.DCtroc < Definicoes.rtptroc(16) Then Definicoes.DCtroc = Definicoes.rtptroc(16)
                                    ' As for wheel 1, dtroc/2 − cvtroc equals rtptroc(16), keeping
                                    ' the arccosine argument at most 1.
                                    Definicoes.cvtroc = Definicoes.dtroc / 2 - Definicoes.dftroc / 2 - Definicoes.rktroc
                                    Definicoes.avtroc = Math.Acos((Definicoes.dtroc / 2 - Definicoes.cvtroc) / Definicoes.DCtroc)
                                    Definicoes.phitroc = (Definicoes.cvtroc * Math.Tan(Definicoes.avtroc)) / (Definicoes.dtroc / 2) - Math.Tan(Definicoes.avtroc) + Definicoes.avtroc
                                    Definicoes.cptroc = Math.Sqrt(Definicoes.DCtroc ^ 2 - (Definicoes.dtroc / 2 - Definicoes.cvtroc) ^ 2)
                                    Definicoes.ytttroc = Math.Atan((Definicoes.dtroc / 2 - Definicoes.cvtroc - Definicoes.DCtroc ^ 2 / (Definicoes.dtroc / 2)) / Definicoes.cptroc)
                                    Definicoes.rfttroc = Math.Sqrt(Definicoes.DCtroc ^ 2 + Definicoes.rktroc * (Definicoes.rktroc - 2 * Definicoes.DCtroc * Math.Sin(Definicoes.ytttroc)))
                                    Definicoes.yfttroc = Math.Atan(Math.Cos(Definicoes.ytttroc) / (Definicoes.DCtroc / Definicoes.rktroc - Math.Sin(Definicoes.ytttroc))) + Definicoes.phitroc
                                    Definicoes.Tttroc = Definicoes.dtroc * Math.PI / Definicoes.Ztroc - Definicoes.sntroc
                                    Definicoes.T2troc = Definicoes.Tttroc / 2 - (Definicoes.dtroc / 2 - Definicoes.dftroc / 2) * Math.Tan(Definicoes.atroc * Math.PI / 180) - Math.Tan(1 / 4 * Math.PI - 1 / 2 * Math.PI * Math.Tan(Definicoes.atroc * Math.PI / 180) / Math.PI) * (Definicoes.rktroc)
                                    Definicoes.phifttroc = 180 / Math.PI * (Math.PI / Definicoes.Ztroc - Definicoes.T2troc / (Definicoes.dtroc / 2) - Definicoes.yfttroc) * Math.PI / 180
                                    Definicoes.xcoordtroc2(qtroc) = Definicoes.rfttroc * Math.Sin(Definicoes.phifttroc)
                                    Definicoes.ycoordtroc2(qtroc) = Definicoes.rfttroc * Math.Cos(Definicoes.phifttroc)
                                    Definicoes.trococoord = Definicoes.trococoord & Definicoes.xcoordtroc2(qtroc) & "," & Definicoes.ycoordtroc2(qtroc) & Environment.NewLine

                                    'desenha linha
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("LINE")
                                    outputFileS.WriteLine("5")
                                    outputFileS.WriteLine("76")
                                    outputFileS.WriteLine("8")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("62")
                                    outputFileS.WriteLine("2")
                                    outputFileS.WriteLine("10")
                                    ' The first segment starts at transp3 + ECReal, transp4: the
                                    ' last wheel 2 involute point above the base circle.
                                    If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp3 + Definicoes.ECReal) Else Folha1.virg.Text = CStr(Definicoes.xcoordtroc2(qtroc - 1) + Definicoes.ECReal)
                                    Dim xcoordtrocpp As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xcoordtrocpp)
                                    outputFileS.WriteLine("20")
                                    ' y values need no shift; only x values receive ECReal.
                                    If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp4) Else Folha1.virg.Text = CStr(Definicoes.ycoordtroc2(qtroc - 1))
                                    Dim ycoordtrocpp As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(ycoordtrocpp)
                                    outputFileS.WriteLine("11")
                                    Folha1.virg.Text = CStr(Definicoes.xcoordtroc2(qtroc) + Definicoes.ECReal)
                                    Dim xcoordtrocp As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xcoordtrocp)
                                    outputFileS.WriteLine("21")
                                    Folha1.virg.Text = CStr(Definicoes.ycoordtroc2(qtroc))
                                    Dim ycoordtrocp As String = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(ycoordtrocp)
                                    outputFileS.WriteLine("31")
                                    outputFileS.WriteLine("0.0")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("LINE")
                                    outputFileS.WriteLine("5")
                                    outputFileS.WriteLine("76")
                                    outputFileS.WriteLine("8")
                                    outputFileS.WriteLine("0")
                                    outputFileS.WriteLine("62")
                                    outputFileS.WriteLine("2")
                                    outputFileS.WriteLine("10")
                                    ' Mirror about x = ECReal: negate x first, then shift.
                                    If qtroc = 1 Then Folha1.virg.Text = CStr((-1) * Definicoes.transp3 + Definicoes.ECReal) Else Folha1.virg.Text = CStr((-1) * Definicoes.xcoordtroc2(qtroc - 1) + Definicoes.ECReal)
                                    xcoordtrocpp = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xcoordtrocpp)
                                    outputFileS.WriteLine("20")
                                    If qtroc = 1 Then Folha1.virg.Text = CStr(Definicoes.transp4) Else Folha1.virg.Text = CStr(Definicoes.ycoordtroc2(qtroc - 1))
                                    ycoordtrocpp = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(ycoordtrocpp)
                                    outputFileS.WriteLine("11")
                                    Folha1.virg.Text = CStr((-1) * Definicoes.xcoordtroc2(qtroc) + Definicoes.ECReal)
                                    xcoordtrocp = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(xcoordtrocp)
                                    outputFileS.WriteLine("21")
                                    Folha1.virg.Text = CStr(Definicoes.ycoordtroc2(qtroc))
                                    ycoordtrocp = Replace(Folha1.virg.Text, ",", ".")
                                    outputFileS.WriteLine(ycoordtrocp)
                                    outputFileS.WriteLine("31")
                                    outputFileS.WriteLine("0.0")
                                Next
                            Else

                                'começar a interferencia para rodar os valores ASAP

                                Dim ra As Double
                                ' Single RP2 arc for wheel 2 when teste2 = 1 and the base-to-root
                                ' gap is at most RP2. It uses the same construction as wheel 1,
                                ' computed about the origin.
                                ra = Definicoes.DI2 / 2 + Definicoes.RP2
                                Dim ca As Double
                                ca = Math.Sqrt(ra ^ 2 - (Definicoes.DB2 / 2) ^ 2)

                                Dim e As Double
                                e = ca - Definicoes.RP2
                                Dim cg As Double
                                ' As for wheel 1, cos(cg) = (DB2/2)/gb, the ratio that also gives
                                ' alfaf4.
                                cg = Math.Atan(e / (Definicoes.DB2 / 2))
                                Dim gb As Double
                                gb = Math.Sqrt(e ^ 2 + (Definicoes.DB2 / 2) ^ 2)
                                Dim ab As Double
                                ab = gb * 2
                                Dim inv_alfaf4 As Double
                                inv_alfaf4 = Definicoes.DB2 / ab

                                Dim alfaf4 As Double
                                Dim inv_alfa4 As Double
                                Dim alfabeta4 As Double
                                Dim invert_alfabeta4 As Double
                                Dim exrot4 As Double

                                alfaf4 = Math.Acos(inv_alfaf4) 'valor em radianos
                                inv_alfa4 = Math.Tan(alfaf4) - alfaf4
                                alfabeta4 = Math.Atan(Math.Tan(Definicoes.Betarad) * (ab / Definicoes.DP2))
                                invert_alfabeta4 = Math.Tan(alfabeta4) - alfabeta4
                                ' Flank angle at diameter ab, from X2 and Z2.
                                exrot4 = (Math.PI + 4 * Definicoes.X2 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z2 * 2) + Definicoes.evoapf - inv_alfa4

                                Dim xev4 As Double
                                Dim yev4 As Double
                                Dim angev4 As Double
                                xev4 = ab * (Math.Sin(exrot4 * Math.Cos(alfabeta4) ^ 3) / Math.Cos(alfabeta4) ^ 2) / 2
                                yev4 = ab * Math.Cos(exrot4) / 2
                                angev4 = Math.Atan(xev4 / yev4)

                                Dim centrox As Double
                                Dim centroy As Double
                                ' Centre computed about the origin; the shift is applied when
                                ' writing.
                                centrox = Definicoes.RP2 * Math.Cos(cg - angev4) + xev4
                                centroy = Definicoes.RP2 * Math.Sin(cg - angev4) + yev4

                                Dim angini1, angfim1, angini2, angfim2 As Double
                                ' Arc angles as for wheel 1: back to the involute point and toward
                                ' the wheel centre, then mirrored.
                                angini1 = 180 + (cg - angev4) * 180 / Math.PI
                                angfim1 = 180 + Math.Atan(centroy / centrox) * 180 / Math.PI
                                angfim2 = 360 - (cg - angev4) * 180 / Math.PI
                                angini2 = 360 - Math.Atan(centroy / centrox) * 180 / Math.PI

                                Dim arcotxt As String
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("ARC")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")      'HANDLE no.
                                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbEntity")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")        ' layer
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbCircle")
                                outputFileS.WriteLine("10")
                                ' Centre shifted by ECReal; the angles are unaffected by the
                                ' translation.
                                Folha1.virg.Text = CStr(centrox + Definicoes.ECReal)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(centroy)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("30")
                                outputFileS.WriteLine("0.0")
                                outputFileS.WriteLine("40")
                                Folha1.virg.Text = CStr(Definicoes.RP2)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("50")
                                Folha1.virg.Text = CStr(angini1)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("51")
                                Folha1.virg.Text = CStr(angfim1)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)

                                'second arc
                                outputFileS.WriteLine("0")
                                outputFileS.WriteLine("ARC")
                                outputFileS.WriteLine("5")
                                outputFileS.WriteLine("76")      'HANDLE no.
                                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbEntity")
                                outputFileS.WriteLine("8")
                                outputFileS.WriteLine("0")        ' layer
                                outputFileS.WriteLine("100")
                                outputFileS.WriteLine("AcDbCircle")
                                outputFileS.WriteLine("10")
                                ' Left centre: reflection about x = ECReal.
                                Folha1.virg.Text = CStr(-1 * centrox + Definicoes.ECReal)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("20")
                                Folha1.virg.Text = CStr(centroy)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("30")
                                outputFileS.WriteLine("0.0")
                                outputFileS.WriteLine("40")
                                Folha1.virg.Text = CStr(Definicoes.RP2)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("50")
                                Folha1.virg.Text = CStr(angini2)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                                outputFileS.WriteLine("51")
                                Folha1.virg.Text = CStr(angfim2)
                                arcotxt = Replace(Folha1.virg.Text, ",", ".")
                                outputFileS.WriteLine(arcotxt)
                            End If
                        Else
                            ' Wheel 2 flank never reached the base circle (teste2 = 0), so the
                            ' same arc construction is used.
                            Dim ra As Double
                            ra = Definicoes.DI2 / 2 + Definicoes.RP2
                            Dim ca As Double
                            ca = Math.Sqrt(ra ^ 2 - (Definicoes.DB2 / 2) ^ 2)

                            Dim e As Double
                            e = ca - Definicoes.RP2
                            Dim cg As Double
                            cg = Math.Atan(e / (Definicoes.DB2 / 2))
                            Dim gb As Double
                            gb = Math.Sqrt(e ^ 2 + (Definicoes.DB2 / 2) ^ 2)
                            Dim ab As Double
                            ab = gb * 2
                            Dim inv_alfaf4 As Double
                            inv_alfaf4 = Definicoes.DB2 / ab

                            Dim alfaf4 As Double
                            Dim inv_alfa4 As Double
                            Dim alfabeta4 As Double
                            Dim invert_alfabeta4 As Double
                            Dim exrot4 As Double

                            alfaf4 = Math.Acos(inv_alfaf4) 'valor em radianos
                            inv_alfa4 = Math.Tan(alfaf4) - alfaf4
                            alfabeta4 = Math.Atan(Math.Tan(Definicoes.Betarad) * (ab / Definicoes.DP2))
                            invert_alfabeta4 = Math.Tan(alfabeta4) - alfabeta4
                            ' Same betafim form with X2 and Z2, at diameter ab.
                            exrot4 = (Math.PI + 4 * Definicoes.X2 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z2 * 2) + Definicoes.evoapf - inv_alfa4

                            Dim xev4 As Double
                            Dim yev4 As Double
                            Dim angev4 As Double
                            xev4 = ab * (Math.Sin(exrot4 * Math.Cos(alfabeta4) ^ 3) / Math.Cos(alfabeta4) ^ 2) / 2
                            yev4 = ab * Math.Cos(exrot4) / 2
                            angev4 = Math.Atan(xev4 / yev4)

                            Dim centrox As Double
                            Dim centroy As Double
                            centrox = Definicoes.RP2 * Math.Cos(cg - angev4) + xev4
                            centroy = Definicoes.RP2 * Math.Sin(cg - angev4) + yev4

                            Dim angini1, angfim1, angini2, angfim2 As Double
                            angini1 = 180 + (cg - angev4) * 180 / Math.PI
                            angfim1 = 180 + Math.Atan(centroy / centrox) * 180 / Math.PI
                            angfim2 = 360 - (cg - angev4) * 180 / Math.PI
                            angini2 = 360 - Math.Atan(centroy / centrox) * 180 / Math.PI

                            Dim arcotxt As String
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            ' Right arc centre moved by ECReal.
                            Folha1.virg.Text = CStr(centrox + Definicoes.ECReal)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(centroy)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(angini1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(angfim1)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)

                            'second arc
                            outputFileS.WriteLine("0")
                            outputFileS.WriteLine("ARC")
                            outputFileS.WriteLine("5")
                            outputFileS.WriteLine("76")      'HANDLE no.
                            outputFileS.WriteLine("330")            ' no. da entidade do bloco
                            outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbEntity")
                            outputFileS.WriteLine("8")
                            outputFileS.WriteLine("0")        ' layer
                            outputFileS.WriteLine("100")
                            outputFileS.WriteLine("AcDbCircle")
                            outputFileS.WriteLine("10")
                            ' Left arc centre: −centrox + ECReal.
                            Folha1.virg.Text = CStr(-1 * centrox + Definicoes.ECReal)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("20")
                            Folha1.virg.Text = CStr(centroy)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("30")
                            outputFileS.WriteLine("0.0")
                            outputFileS.WriteLine("40")
                            Folha1.virg.Text = CStr(Definicoes.RP2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("50")
                            Folha1.virg.Text = CStr(angini2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                            outputFileS.WriteLine("51")
                            Folha1.virg.Text = CStr(angfim2)
                            arcotxt = Replace(Folha1.virg.Text, ",", ".")
                            outputFileS.WriteLine(arcotxt)
                        End If
                    End If
                End If

                ' Legend: six TEXT entities at x = 0, stacked 10 units apart starting 50 below the
                ' wheel 1 outside circle. Each has height 5 (group 40) and its string in group 1.
                ' The first two carry no group 62; the rest use the colour they describe.
                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                ' y = −DE1/2 − 50, so DE1 = 100 puts the first line at −100.
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 50)
                Dim fitxerpdC As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")

                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Desenho gerado sem folga nos dentes")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 60)
                Dim fitxerpdC7 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC7)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Branco = evolvente")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("2")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                ' Colour 2 makes this line yellow, matching the trochoid segments.
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 70)
                Dim fitxerpdC1 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC1)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Amarelo = Trocoide")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("3")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                ' Colour 3, matching the base circles.
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 80)
                Dim fitxerpdC2 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC2)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Verde = Diametro de base")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("4")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                ' Colour 4, matching the outside and root circles.
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 90)
                Dim fitxerpdC4 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC4)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Ciano = diametro externo e interno")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0") 'codigo
                outputFileS.WriteLine("TEXT")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("77")      'HANDLE no.
                outputFileS.WriteLine("330")            ' no. da entidade do bloco
                outputFileS.WriteLine("1F")            ' no. da entidade do bloco
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbEntity")
                outputFileS.WriteLine("8")
                outputFileS.WriteLine("0")        ' layer
                outputFileS.WriteLine("62")
                outputFileS.WriteLine("5")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")
                outputFileS.WriteLine("10")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("20")
                ' Colour 5, matching the division lines; at −DE1/2 − 100 this is the lowest legend
                ' line.
                Folha1.virg.Text = CStr(-1 * (Definicoes.DE1 / 2) - 100)
                Dim fitxerpdC5 As String = Replace(Folha1.virg.Text, ",", ".")
                outputFileS.WriteLine(fitxerpdC5)
                outputFileS.WriteLine("30")
                outputFileS.WriteLine("0.0")
                outputFileS.WriteLine("40")
                outputFileS.WriteLine("5.0")
                outputFileS.WriteLine("1")
                outputFileS.WriteLine("Azul = divisao do dente")
                outputFileS.WriteLine("100")
                outputFileS.WriteLine("AcDbText")

                outputFileS.WriteLine("0")
                ' ENDSEC closes the ENTITIES section opened at the start, and EOF ends the file.
                outputFileS.WriteLine("ENDSEC")
                outputFileS.WriteLine("0")
                outputFileS.WriteLine("EOF")

                ' Flush writes buffered text before the Using block closes the stream.
                outputFileS.Flush()
            End Using
        Catch ex As IO.IOException
            ' The message asks the user to close the DXF viewer and press the create button again;
            ' nothing is retried here.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF usando o botão Criar pontos e desenho.")
        End Try

        ' Runs whether or not the file was written. If CreateText failed, pntlista is empty; after
        ' a later IO error it holds the points computed up to that point. This assignment replaces
        ' the wheel-1-only list shown earlier with both wheels.
        LOGform.Lista_de_pontos.Text = pntlista
        Definicoes.diamtextoglobal = pntlista

        'desligan uso dos transparentes

        teste = 0
        teste2 = 0
        ' transp1 to transp4 are shared fields; zeroing them means no flank point from this call
        ' remains for code that reads them afterwards.
        Definicoes.transp1 = 0
        Definicoes.transp2 = 0
        Definicoes.transp3 = 0
        Definicoes.transp4 = 0
    End Sub
End Module
