''' <summary>
''' Generates a roughing layout for one gear tooth gap from the diameters, profile and tool values
''' held in Definicoes and typed into the Folha1 and Invo forms. It samples the flank from the
''' outside diameter inward, writes the flank, its mirror and the tool positions to a DXF file, and
''' lists the flank points in LOGform and on the clipboard. The lateral pass positions, PRV and DRV,
''' are first laid out at the tool step and then moved onto the flank as the sampled profile
''' narrows. The same positions, mirrored about the gap centre, drive a G-code program. That program
''' repeats the gap cut once per tooth and finally replaces the point list in LOGform and on the
''' clipboard.
''' </summary>
Module GROB_DESB
    Sub grob_desbaste_1()
        MsgBox("usando desbaste GROB")

        Definicoes.Z2 = 0.0
        Dim Mx As Integer = 100
        ' Each array holds indices 0 to Mx, so 101 entries. Slot 0 is the outside diameter and
        ' slots 1 to Mx are the inward samples; slot Mx is also reused for the root point when the
        ' base circle is reached.
        Dim DE(Mx), DB(Mx), DP(Mx), ALF1(Mx), BETA(Mx), Es(Mx) As Double
        Dim flaG, k As Integer

        Dim vetor_ab(Mx) As Double
        Dim data, pontos_tx, pontos_ty As String

        ' The clipboard is emptied first, so a run that throws before SetText leaves nothing stale
        ' behind.
        Clipboard.Clear()

        Dim sw As IO.StreamWriter
        ' CreateText overwrites any earlier file of the same name. The Finally block disposes the
        ' writer on every path that gets past this line.
        sw = IO.File.CreateText(Definicoes.caminho + Definicoes.nomearq + "_vao" + ".DXF")
        Dim tangRDONb, RDONb, evaDOND, FEASIDE, RDOTb, RaioContat_tb As Double

        Try
            'comece a escrever o dxf da tanto faz
            sw.WriteLine("0")
            ' Group code 0 starts a record and 2 names it, so every entity written below goes
            ' inside one ENTITIES section. That section is closed by ENDSEC and EOF at the end.
            sw.WriteLine("SECTION")
            sw.WriteLine("2")
            sw.WriteLine("ENTITIES")

            'calcule rodao 1 diametros

            'DE1
            Definicoes.DE1 = Folha1.DE1c.Text
            'DI1
            Definicoes.DI1 = Folha1.DI1c.Text
            ' DE1 and DI1 arrive as text-box strings converted implicitly to Double. Non-numeric
            ' input throws here, before any entity is written.
            DE(0) = Definicoes.DE1


            Dim passo_vao As Double
            ' The profile is sampled in Mx equal diameter steps between the outside and root
            ' diameters. With DE1 = 100, DI1 = 80 and Mx = 100 the step is 0.2, so DE(k) = 100 -
            ' 0.2k.
            passo_vao = (Definicoes.DE1 - Definicoes.DI1) / Mx
            data = data + " Dados da roda 1 " + Environment.NewLine

            ' DB1 / DE is the cosine of the profile angle at this diameter. Its arccosine gives
            ' the angle, and tan minus the angle gives the involute function used to shift the
            ' half-thickness angle below.
            tangRDONb = Definicoes.DB1 / DE(0)
            RDONb = Math.Acos(tangRDONb)
            evaDOND = Math.Tan(RDONb) - RDONb
            ' The helix angle is scaled to the current diameter by the ratio DE / DP1. At DE = DP1
            ' it equals Betarad.
            RDOTb = Math.Atan(Math.Tan(Definicoes.Betarad) * (DE(0) / Definicoes.DP1))

            ' FEASIDE, computed next, is the half tooth-space angle at this diameter. It is pi
            ' plus the profile-shift term 4·X1·tan(Alfarad), over 2·Z1, plus evoapf, minus the
            ' involute at this diameter.
            RaioContat_tb = Math.Tan(RDOTb) - RDOTb
            'nao pode ter diferença entre o cálculo dos angulos ao longo do flanco
            FEASIDE = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - evaDOND
            'final de cada trecho - a vai sair
            Es(0) = DE(0) * (Math.Sin(FEASIDE * Math.Pow(Math.Cos(RDOTb), 3)) / Math.Pow(Math.Cos(RDOTb), 2)) / 2
            ' Es is the lateral half-width and DB the radial coordinate of the flank point at
            ' radius DE/2. The half-width is corrected by the cube and square of the cosine of the
            ' helix angle.
            DB(0) = DE(0) * Math.Cos(FEASIDE) / 2


            ' Gira_pontos_1 takes its input through the shared fields x1a0, y1a0 and angrot and
            ' returns its result in x1af and y1af. The fields must therefore be set just before
            ' the call and read just after it.
            Definicoes.x1a0 = DB(0)
            Definicoes.y1a0 = Es(0)
            Definicoes.angrot = -10.588235294117647

            Rotacionar_pontos_v1.Gira_pontos_1()
            DB(0) = Definicoes.x1af
            Es(0) = Definicoes.y1af

            pontos_tx = DB(0)
            pontos_ty = Es(0)



            ' The Double becomes text in the current culture; a comma decimal is swapped for a
            ' dot, Val parses it with a dot, and the result is rewritten with the invariant
            ' culture. The list always ends up with dot decimals.
            pontos_tx = Val(Replace(pontos_tx, ",", ".")).ToString(Globalization.CultureInfo.InvariantCulture)
            pontos_ty = Val(Replace(pontos_ty, ",", ".")).ToString(Globalization.CultureInfo.InvariantCulture)
            data = data + pontos_tx + "," + pontos_ty + Environment.NewLine


            ' esses dados derivam da ferramenta roda dentada

            Dim LARGFR, RBFerram As String
            Dim cg As Single
            ' Passo_latc is the lateral step between roughing passes, and LresfoFerr is half of
            ' the tool width LferrDc.
            Dim Zdistf As Single = Invo.Passo_latc.Text
            Dim LresfoFerr As Single = Invo.LferrDc.Text / 2

            ' Int floors the result, so only passes that fit entirely are counted. For example,
            ' Es(0) = -12, LresfoFerr = 2 and Zdistf = 3 give (12 - 2) / 3 = 3.33, so NPDV = 3 and
            ' PRV and DRV hold indices 0 to 3.
            Definicoes.NPDV = Int((-Es(0) - LresfoFerr) / Zdistf)


            Dim PRV(Definicoes.NPDV) As Double
            Dim DRV(Definicoes.NPDV) As Double
            Dim SOBRE_US As Single = Invo.SobremetalDc.Text


            Dim tol_posic As Single = 0.05
            Dim coc As String = ""
            ' PRV holds the lower lateral edge of each pass and DRV its radial start. Pass 0
            ' starts at half the tool width, and at the root radius plus the stock allowance.
            PRV(0) = LresfoFerr
            DRV(0) = Definicoes.DI1 / 2 + SOBRE_US
            coc = coc & PRV(0) & Environment.NewLine

            ' Continuing the example, PRV becomes 2, 5, 8 and 11. Entries that the flank loop
            ' never matches keep these values and a DRV of zero.
            For i = 1 To Definicoes.NPDV
                PRV(i) = PRV(i - 1) + Zdistf
                coc = coc & PRV(i) & Environment.NewLine
            Next

            ' cg starts at the outermost pass and counts down as the flank narrows, so passes are
            ' matched from the widest lateral position inward.
            cg = Definicoes.NPDV
            For k = 1 To Mx

                ' Each diameter is one step further inward than the last, so with the example
                ' values DE(3) = 99.4.
                DE(k) = DE(0) - passo_vao * k

                ' Below the base circle acos would fail, so the diameter is held at DB1 and flaG
                ' marks that the flank ends at this sample.
                If DE(k) < Definicoes.DB1 Then

                    DE(k) = Definicoes.DB1
                    flaG = 1
                End If

                ' This repeats the slot-0 computation. Both copies have to change together, or the
                ' first point will not line up with the rest.
                tangRDONb = Definicoes.DB1 / DE(k)
                RDONb = Math.Acos(tangRDONb)
                evaDOND = Math.Tan(RDONb) - RDONb
                RDOTb = Math.Atan(Math.Tan(Definicoes.Betarad) * (DE(k) / Definicoes.DP1))

                RaioContat_tb = Math.Tan(RDOTb) - RDOTb
                'nao pode ter diferença entre o cálculo dos angulos ao longo do flanco
                FEASIDE = (Math.PI + 4 * Definicoes.X1 * Math.Tan(Definicoes.Alfarad)) / (Definicoes.Z1 * 2) + Definicoes.evoapf - evaDOND
                'final de cada trecho - a vai sair
                Es(k) = DE(k) * (Math.Sin(FEASIDE * Math.Pow(Math.Cos(RDOTb), 3)) / Math.Pow(Math.Cos(RDOTb), 2)) / 2
                DB(k) = DE(k) * Math.Cos(FEASIDE) / 2


                Definicoes.x1a0 = DB(k)
                Definicoes.y1a0 = Es(k)
                Definicoes.angrot = -10.588235294117647

                ' Each sample goes through the same rotation as slot 0, using the same
                ' shared-field handoff.
                Rotacionar_pontos_v1.Gira_pontos_1()
                DB(k) = Definicoes.x1af
                Es(k) = Definicoes.y1af
                ' A pass is matched once the flank half-width is within tol_posic of it, or
                ' smaller. With |PRV(3)| = 11, a sample |Es| = 11.04 matches and 11.2 does not. At
                ' most one pass is matched per sample.
                If cg >= 0 AndAlso Math.Abs(Es(k)) - Math.Abs(PRV(cg)) < tol_posic Then

                    ' The matched pass is moved onto the flank, offset by the stock allowance, and
                    ' its radial start becomes the flank point's radial coordinate.
                    PRV(cg) = Es(k) + SOBRE_US
                    DRV(cg) = DB(k)


                    coc = coc & "indice = " & cg & PRV(cg) & " , " & DRV(cg) & Environment.NewLine
                    ' Four LINE records outline the tool as a rectangle DferrDc deep and LferrDc
                    ' wide, with its corner at (DRV, PRV). Code 5 is the handle, 8 the layer and
                    ' 62 the colour number.
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("62")
                    sw.WriteLine("2")


                    sw.WriteLine("10")
                    ' Folha1.virg serves as a number-to-text converter. Assigning a Double formats
                    ' it in the current culture, and the comma is then replaced so the DXF gets
                    ' dot decimals.
                    Folha1.virg.Text = DRV(cg)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = PRV(cg)


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")



                    ' Double plus text-box string is numeric addition here, so the far X of the
                    ' rectangle is DRV plus the tool diameter.
                    Folha1.virg.Text = DRV(cg) + Invo.DferrDc.Text

                    LARGFR = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(LARGFR)

                    sw.WriteLine("21")
                    Folha1.virg.Text = PRV(cg)


                    RBFerram = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(RBFerram)
                    sw.WriteLine("31")
                    sw.WriteLine("0.0")

                    ' The second edge runs parallel to the first, one tool width LferrDc higher.
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("62")
                    sw.WriteLine("2")


                    sw.WriteLine("10")
                    Folha1.virg.Text = DRV(cg)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = PRV(cg) + Invo.LferrDc.Text


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")

                    Folha1.virg.Text = DRV(cg) + Invo.DferrDc.Text

                    LARGFR = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(LARGFR)

                    sw.WriteLine("21")
                    Folha1.virg.Text = PRV(cg) + Invo.LferrDc.Text


                    RBFerram = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(RBFerram)
                    sw.WriteLine("31")
                    sw.WriteLine("0.0")


                    ' The third edge closes the rectangle at X = DRV.
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("62")
                    sw.WriteLine("2")


                    sw.WriteLine("10")
                    Folha1.virg.Text = DRV(cg)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = PRV(cg)


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")

                    Folha1.virg.Text = DRV(cg)

                    LARGFR = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(LARGFR)

                    sw.WriteLine("21")
                    Folha1.virg.Text = PRV(cg) + Invo.LferrDc.Text


                    RBFerram = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(RBFerram)
                    sw.WriteLine("31")
                    sw.WriteLine("0.0")


                    ' The fourth edge closes the rectangle at X = DRV + DferrDc.
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("62")
                    sw.WriteLine("2")


                    sw.WriteLine("10")
                    Folha1.virg.Text = DRV(cg) + Invo.DferrDc.Text


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = PRV(cg)


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")

                    Folha1.virg.Text = DRV(cg) + Invo.DferrDc.Text

                    LARGFR = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(LARGFR)

                    sw.WriteLine("21")
                    Folha1.virg.Text = PRV(cg) + Invo.LferrDc.Text


                    RBFerram = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(RBFerram)
                    sw.WriteLine("31")
                    sw.WriteLine("0.0")

                    ' The next sample can now only match the next inner pass. Once cg drops below
                    ' 0, the cg >= 0 guard stops further matching.
                    cg = cg - 1

                End If

                ' Every sample adds its point to the list, whether or not a pass was matched.
                Folha1.virg.Text = DB(k)
                pontos_tx = Replace(Folha1.virg.Text, ",", ".")

                Folha1.virg.Text = Es(k)
                pontos_ty = Replace(Folha1.virg.Text, ",", ".")

                data = data + pontos_tx + "," + pontos_ty + Environment.NewLine

                ' Each sample is joined to the previous one by a line. These flank lines carry no
                ' colour code, unlike the tool rectangles.
                If k >= 1 Then
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("10")
                    Folha1.virg.Text = DB(k - 1)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = Es(k - 1)


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")
                    Folha1.virg.Text = DB(k)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("21")
                    Folha1.virg.Text = Es(k)
                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)

                    sw.WriteLine("31")
                    sw.WriteLine("0.0")

                    ' The same segment with both Y values negated draws the opposite flank,
                    ' mirrored about the X axis.
                    sw.WriteLine("0")
                    sw.WriteLine("LINE")
                    sw.WriteLine("5")
                    sw.WriteLine("76")
                    sw.WriteLine("8")
                    sw.WriteLine("0")
                    sw.WriteLine("10")
                    Folha1.virg.Text = DB(k - 1)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("20")
                    Folha1.virg.Text = -1 * Es(k - 1)


                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)


                    sw.WriteLine("11")
                    Folha1.virg.Text = DB(k)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_tx)


                    sw.WriteLine("21")
                    Folha1.virg.Text = -1 * Es(k)
                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                    sw.WriteLine(pontos_ty)

                    sw.WriteLine("31")
                    sw.WriteLine("0.0")

                End If
                If flaG = 1 Then

                    ' The last profile point is projected along its own ray onto the root circle
                    ' DI1/2. Slot Mx holds this point even when k < Mx; the profile point is kept
                    ' first, since k may be Mx.
                    Dim Angfg As Double = Math.Atan(Es(k) / DB(k))
                    Dim DBflanco As Double = DB(k)
                    Dim Esflanco As Double = Es(k)
                    Es(Mx) = Definicoes.DI1 / 2 * Math.Sin(Angfg)
                    DB(Mx) = Definicoes.DI1 / 2 * Math.Cos(Angfg)


                    Folha1.virg.Text = DB(Mx)


                    pontos_tx = Replace(Folha1.virg.Text, ",", ".")


                    Folha1.virg.Text = Es(Mx)
                    pontos_ty = Replace(Folha1.virg.Text, ",", ".")

                    data = data + pontos_tx + "," + pontos_ty + Environment.NewLine

                    ' When the base circle is already reached at k = 1, the root point is added to
                    ' the list but no closing lines are drawn.
                    If k > 1 Then

                        sw.WriteLine("0")
                        sw.WriteLine("LINE")
                        sw.WriteLine("5")
                        sw.WriteLine("76")
                        sw.WriteLine("8")
                        sw.WriteLine("0")
                        sw.WriteLine("10")
                        Folha1.virg.Text = DBflanco


                        pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_tx)


                        sw.WriteLine("20")
                        Folha1.virg.Text = Esflanco


                        pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_ty)


                        sw.WriteLine("11")
                        Folha1.virg.Text = DB(Mx)


                        pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_tx)


                        sw.WriteLine("21")
                        Folha1.virg.Text = Es(Mx)
                        pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_ty)

                        sw.WriteLine("31")
                        sw.WriteLine("0.0")

                        sw.WriteLine("0")
                        sw.WriteLine("LINE")
                        sw.WriteLine("5")
                        sw.WriteLine("76")
                        sw.WriteLine("8")
                        sw.WriteLine("0")
                        sw.WriteLine("10")
                        Folha1.virg.Text = DBflanco


                        pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_tx)


                        sw.WriteLine("20")
                        Folha1.virg.Text = -1 * Esflanco


                        pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_ty)


                        sw.WriteLine("11")
                        Folha1.virg.Text = DB(Mx)


                        pontos_tx = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_tx)


                        sw.WriteLine("21")
                        Folha1.virg.Text = -1 * Es(Mx)
                        pontos_ty = Replace(Folha1.virg.Text, ",", ".")
                        sw.WriteLine(pontos_ty)

                        sw.WriteLine("31")
                        sw.WriteLine("0.0")

                    End If

                    ' Sampling ends at the base circle, so later slots stay unset. The root point
                    ' is the last entry in the list.
                    Exit For

                End If

            Next k



            ' Pass 0 is re-centred on the gap axis, spanning -LresfoFerr to +LresfoFerr, before
            ' its rectangle is drawn. With a width of 4 it covers -2 to 2.
            PRV(0) = -LresfoFerr


            coc = coc & "indice = " & cg & PRV(0) & " , " & DRV(0) & Environment.NewLine
            ' These four lines draw the centred pass 0 rectangle at the root radius plus stock,
            ' using the same layout as the matched passes.
            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("62")
            sw.WriteLine("2")


            sw.WriteLine("10")
            Folha1.virg.Text = DRV(0)


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = PRV(0)


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")



            Folha1.virg.Text = DRV(0) + Invo.DferrDc.Text

            LARGFR = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(LARGFR)

            sw.WriteLine("21")
            Folha1.virg.Text = PRV(0)


            RBFerram = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(RBFerram)
            sw.WriteLine("31")
            sw.WriteLine("0.0")

            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("62")
            sw.WriteLine("2")


            sw.WriteLine("10")
            Folha1.virg.Text = DRV(0)


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = PRV(0) + Invo.LferrDc.Text


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")

            Folha1.virg.Text = DRV(0) + Invo.DferrDc.Text

            LARGFR = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(LARGFR)

            sw.WriteLine("21")
            Folha1.virg.Text = PRV(0) + Invo.LferrDc.Text


            RBFerram = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(RBFerram)
            sw.WriteLine("31")
            sw.WriteLine("0.0")


            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("62")
            sw.WriteLine("2")


            sw.WriteLine("10")
            Folha1.virg.Text = DRV(0)


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = PRV(0)


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")

            Folha1.virg.Text = DRV(0)

            LARGFR = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(LARGFR)

            sw.WriteLine("21")
            Folha1.virg.Text = PRV(0) + Invo.LferrDc.Text


            RBFerram = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(RBFerram)
            sw.WriteLine("31")
            sw.WriteLine("0.0")


            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("62")
            sw.WriteLine("2")


            sw.WriteLine("10")
            Folha1.virg.Text = DRV(0) + Invo.DferrDc.Text


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = PRV(0)


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")

            Folha1.virg.Text = DRV(0) + Invo.DferrDc.Text

            LARGFR = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(LARGFR)

            sw.WriteLine("21")
            Folha1.virg.Text = PRV(0) + Invo.LferrDc.Text


            RBFerram = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(RBFerram)
            sw.WriteLine("31")
            sw.WriteLine("0.0")


            'passa pro cliboard
            Clipboard.SetText(data)
            ' The point list is shown in LOGform and on the clipboard here. Both are overwritten
            ' by the G-code further down.
            LOGform.Lista_de_pontos.Text = data

            sw.WriteLine("0")
            ' Two circles centred on the origin mark the outside and root diameters. Code 40 is
            ' the radius, so half of each diameter is written.
            sw.WriteLine("CIRCLE")
            sw.WriteLine("5")
            sw.WriteLine("76")

            ' Code 330 is the owner handle and the 100 records are subclass markers for the entity
            ' and circle types.
            sw.WriteLine("330")
            sw.WriteLine("1F")
            sw.WriteLine("100")
            sw.WriteLine("AcDbEntity")

            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("100")
            sw.WriteLine("AcDbCircle")


            sw.WriteLine("10")


            sw.WriteLine("0.0")


            sw.WriteLine("20")


            sw.WriteLine("0.0")


            sw.WriteLine("30")
            sw.WriteLine("0.0")


            sw.WriteLine("40")
            Folha1.virg.Text = Definicoes.DE1 / 2

            RBFerram = Replace(Folha1.virg.Text, ",", ".")

            sw.WriteLine(RBFerram)

            sw.WriteLine("0")
            sw.WriteLine("CIRCLE")
            sw.WriteLine("5")
            sw.WriteLine("76")

            sw.WriteLine("330")
            sw.WriteLine("1F")
            sw.WriteLine("100")
            sw.WriteLine("AcDbEntity")

            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("100")
            sw.WriteLine("AcDbCircle")


            sw.WriteLine("10")


            sw.WriteLine("0.0")


            sw.WriteLine("20")


            sw.WriteLine("0.0")


            sw.WriteLine("30")
            sw.WriteLine("0.0")


            sw.WriteLine("40")
            Folha1.virg.Text = Definicoes.DI1 / 2

            RBFerram = Replace(Folha1.virg.Text, ",", ".")

            sw.WriteLine(RBFerram)
            'linha de centro dentro

            Dim ANG_rotacao_linha_de_centro_dentro As Double
            ' Half a tooth pitch in radians. For Z1 = 20 it is 360 / 40 = 9 degrees.
            ANG_rotacao_linha_de_centro_dentro = (360.0 / (Definicoes.Z1 * 2)) * (Math.PI) / 180
            Dim XP1 As Double = Definicoes.DI1 / 2 * Math.Sin(ANG_rotacao_linha_de_centro_dentro)
            Dim YP1 As Double = Definicoes.DI1 / 2 * Math.Cos(ANG_rotacao_linha_de_centro_dentro)
            'linha1
            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("10")
            ' YP1 is written as X and XP1 as Y, so the line from the root circle to the origin
            ' lies 9 degrees above the X axis in that example.
            Folha1.virg.Text = YP1


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = XP1


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")
            sw.WriteLine("0.0")


            sw.WriteLine("21")
            sw.WriteLine("0.0")


            sw.WriteLine("31")
            sw.WriteLine("0.0")

            ' Negating XP1 draws the second centre line at the same angle below the X axis.
            XP1 = -1 * XP1
            sw.WriteLine("0")
            sw.WriteLine("LINE")
            sw.WriteLine("5")
            sw.WriteLine("76")
            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("10")
            Folha1.virg.Text = YP1


            pontos_tx = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_tx)


            sw.WriteLine("20")
            Folha1.virg.Text = XP1


            pontos_ty = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(pontos_ty)


            sw.WriteLine("11")
            sw.WriteLine("0.0")


            sw.WriteLine("21")
            sw.WriteLine("0.0")


            sw.WriteLine("31")
            sw.WriteLine("0.0")

            sw.WriteLine("0")
            ' A TEXT label is centred on X = 0, 50 units below the outside circle, with height 10.
            sw.WriteLine("TEXT")
            sw.WriteLine("5")
            sw.WriteLine("77")

            sw.WriteLine("330")
            sw.WriteLine("1F")
            sw.WriteLine("100")
            sw.WriteLine("AcDbEntity")

            sw.WriteLine("8")
            sw.WriteLine("0")
            sw.WriteLine("100")
            sw.WriteLine("AcDbText")

            sw.WriteLine("10")


            sw.WriteLine("0.0")


            sw.WriteLine("20")

            Folha1.virg.Text = -1 * (Definicoes.DE1 / 2) - 50

            RBFerram = Replace(Folha1.virg.Text, ",", ".")
            sw.WriteLine(RBFerram)

            sw.WriteLine("30")
            sw.WriteLine("0.0")


            sw.WriteLine("40")
            sw.WriteLine("10.0")


            sw.WriteLine("1")

            sw.WriteLine("Desbaste do dente")


            sw.WriteLine("100")
            sw.WriteLine("AcDbText")


            'terminar o dxf
            sw.WriteLine("0")
            ' ENDSEC closes the ENTITIES section and EOF ends the file.
            sw.WriteLine("ENDSEC")
            sw.WriteLine("0")
            sw.WriteLine("EOF")
            ' Flush writes out the buffered records; the writer is closed in Finally.
            sw.Flush()

            LOGform.Lista_de_pontos.Text = data
            ' The point list is also kept in the shared diamtextovaoglobal field.
            Definicoes.diamtextovaoglobal = data

            'final do dxf da tanto faz
            'chegando aqui vamos ao programa
            Dim txprog As String

            txprog = ""

            ' There are NPDV passes on each side of the gap plus the centred pass 0, so indices
            ' run 0 to 2·NPDV.
            Dim noptosDE As Single = Definicoes.NPDV * 2

            Dim D_tmpDV(noptosDE * 2) As Double
            Dim PR_tmpDV(noptosDE * 2) As Double
            Dim cf As Single = Definicoes.NPDV
            ' PR_tmpDV receives the radial DRV and D_tmpDV the lateral PRV, so the names are
            ' crossed with their sources.
            For cg = 0 To cf
                PR_tmpDV(cg) = DRV(cg)
                D_tmpDV(cg) = PRV(cg)
            Next
            ' The mirrored pass takes the negated upper edge as its lower edge. With PRV = 5 and a
            ' width of 4 it gets -(5 + 2 + 2) = -9 and spans -9 to -5, matching 5 to 9. Pass 0 is
            ' not mirrored.
            For u = (Definicoes.NPDV + 1) To noptosDE
                PR_tmpDV(u) = DRV(u - Definicoes.NPDV)
                D_tmpDV(u) = -(PRV(u - Definicoes.NPDV) + LresfoFerr + LresfoFerr)
            Next


            Dim LarguraCorpoRodaGV, Diametrofresa_desb, diamexterno As Double
            Dim Afastc, VelocAvancoc, VelocAvancoc2, VelocAvancoc3, PosiZaltc, PosiZinic As Double

            ' Every tool and machining value comes from Invo text boxes via implicit conversion.
            ' An empty or non-numeric box throws here.
            LarguraCorpoRodaGV = Invo.Compr_rodac.Text
            diamexterno = Invo.DferrDc.Text

            Definicoes.Rcferr = Invo.RcferrDc.Text

            ' Half the tool diameter is used as the tool radius when offsetting the radial
            ' positions.
            Diametrofresa_desb = diamexterno / 2

            VelocAvancoc = Invo.Passo_usic.Text
            Afastc = Invo.Sobre_cortec.Text
            VelocAvancoc2 = Invo.Distsegc.Text
            PosiZinic = Invo.Zinic.Text
            ' With Zinic = 0 and Passo_usic = 1 this is -1. Like the other X2 to X4 values that
            ' copy it, it is not used in the emitted lines.
            VelocAvancoc3 = PosiZinic - VelocAvancoc
            ' The tool starts each pass Sobre_cortec beyond Zinic along the face-width axis. With
            ' Zinic = 0 and Sobre_cortec = 2 it starts at 2.
            PosiZaltc = PosiZinic + Afastc

            ' Lines starting with ";" are comments in the emitted program.
            txprog = txprog & "; Desbaste do vão M = " & Definicoes.Mn & " Z =" & Definicoes.Z1 & Environment.NewLine
            txprog = txprog & "; Ferramenta - Diam = " & diamexterno & " largura = " & Invo.LferrDc.Text & " raio = " & Definicoes.Rcferr & Environment.NewLine
            txprog = txprog + "G90 G17 G56" + Environment.NewLine
            txprog = txprog + "T = " + Chr(34) + "INVO_DESB" + Chr(34) + Environment.NewLine
            txprog = txprog + "M6" + Environment.NewLine
            txprog = txprog + "S1700 M3 D1" + Environment.NewLine
            ' R5 holds the indexing angle. It starts at 0 and grows by one tooth pitch per
            ' repetition.
            txprog = txprog + "R5 = 0 ; angulo de deslocamento" + Environment.NewLine
            txprog = txprog + "G00 A0B0" + Environment.NewLine
            ' The block between MARCA and FIMMARCA is the one-gap cut that the REPEAT line
            ' replays.
            txprog = txprog + "MARCA:" + Environment.NewLine

            ' B turns to the current R5 angle, so each repetition cuts the next gap.
            txprog = txprog + "G0 B=(0+R5)" + Environment.NewLine

            Dim X4a, X3a, X2a, X1a, Z1a, X2b, X1b, X4b, X3b, YA2, X2c, YB1a, YB2a, X2d, YB1b, Z1b, X2e, YB1c, X4c, YB1d, YB2b, X2f As Double

            ' One approach, cut and retract sequence is emitted for each of the 2·NPDV + 1 passes,
            ' in array order.
            For cg = 0 To noptosDE
                'novas trajetorias com dentes
                pontos_ty = D_tmpDV(cg)
                ' The approach clears the outside radius by the tool radius plus Distsegc. With
                ' DE1 = 100, DferrDc = 60 and Distsegc = 5 this is 50 + 30 + 5 = 85, and X3a is
                ' 55.
                X4a = Definicoes.DE1 / 2 + Diametrofresa_desb + VelocAvancoc2
                X3a = Definicoes.DE1 / 2 + VelocAvancoc2
                X2a = VelocAvancoc3
                X1a = Definicoes.DE1 / 2 + Diametrofresa_desb + VelocAvancoc2
                Z1a = CDbl(pontos_ty)
                X2b = VelocAvancoc3
                X1b = Definicoes.DE1 / 2 + Diametrofresa_desb + VelocAvancoc2
                X4b = VelocAvancoc3
                X3b = Definicoes.DE1 / 2 + Diametrofresa_desb + VelocAvancoc2
                YA2 = Definicoes.DE1 / 2 + VelocAvancoc2
                X2c = VelocAvancoc3
                YB1a = -(Definicoes.DE1 / 2) - Diametrofresa_desb - VelocAvancoc2
                YB2a = Definicoes.DE1 / 2 + VelocAvancoc2
                X2d = VelocAvancoc3
                YB1b = -(Definicoes.DE1 / 2) - Diametrofresa_desb - VelocAvancoc2
                Z1b = CDbl(pontos_ty)
                X2e = VelocAvancoc3
                YB1c = -(Definicoes.DE1 / 2) - Diametrofresa_desb - VelocAvancoc2
                X4c = VelocAvancoc3
                YB1d = -(Definicoes.DE1 / 2) - Diametrofresa_desb - VelocAvancoc2
                YB2b = Definicoes.DE1 / 2 + VelocAvancoc2
                X2f = VelocAvancoc3

                ' The two plane options are tested separately. If both are checked both sequences
                ' are emitted, and if neither is checked the program has no cutting moves.
                If (Invo.Planoxyz.Checked) Then

                    txprog = txprog + "G0 Y" + FormatNumber(X4a, 3) + " X" + FormatNumber(PosiZaltc, 3) + Environment.NewLine
                    txprog = txprog + "G0 Z" + FormatNumber(X3a, 3) + Environment.NewLine
                    ' A rapid move reaches the pass's lateral Z at the safe radial position, still
                    ' clear of the face.
                    txprog = txprog + "G0 Y" + FormatNumber(X1a, 3) + " Z" + FormatNumber(Z1a, 3) + " X" + FormatNumber(PosiZaltc, 3) + Environment.NewLine
                    ' A linear move drops to the pass radius plus the tool radius, with EixoNome
                    ' appended to the line.
                    txprog = txprog + "G1 Y" + FormatNumber(PR_tmpDV(cg) + Diametrofresa_desb, 3) + " Z" + FormatNumber(Val(pontos_ty), 3) + Definicoes.EixoNome + Environment.NewLine
                    ' The feed crosses the whole face width plus Sobre_cortec on each side. With
                    ' Zinic = 0, Compr_rodac = 30 and Sobre_cortec = 2 it runs from 2 to -32.
                    txprog = txprog + "G1 X" + FormatNumber(PosiZinic - LarguraCorpoRodaGV - Afastc, 3) + Environment.NewLine
                    txprog = txprog + "G0 Z" + FormatNumber(X3a, 3) + Environment.NewLine

                End If
                If (Invo.PlanoF5X.Checked) Then
                    ' This is the same sequence with the X and Y axes swapped.
                    txprog = txprog + "G0 X" + FormatNumber(X4a, 3) + " Y" + FormatNumber(PosiZaltc, 3) + Environment.NewLine
                    txprog = txprog + "G0 Z" + FormatNumber(X3a, 3) + Environment.NewLine
                    txprog = txprog + "G0 X" + FormatNumber(X1a, 3) + " Z" + FormatNumber(Z1a, 3) + " Y" + FormatNumber(PosiZaltc, 3) + Environment.NewLine
                    txprog = txprog + "G1 X" + FormatNumber(PR_tmpDV(cg) + Diametrofresa_desb, 3) + " Z" + FormatNumber(Val(pontos_ty), 3) + Definicoes.EixoNome + Environment.NewLine
                    txprog = txprog + "G1 Y" + FormatNumber(PosiZinic - LarguraCorpoRodaGV - Afastc, 3) + Environment.NewLine
                    txprog = txprog + "G0 Z" + FormatNumber(X3a, 3) + Environment.NewLine

                End If
            Next

            txprog = txprog + "G_BACK_TUNNEL" + Environment.NewLine

            ' Each repetition adds one tooth pitch. For Z1 = 20 that is 18 degrees.
            txprog = txprog + "R5 = (R5 + " + FormatNumber((360.0) / Definicoes.Z1, 3) + ")" + Environment.NewLine
            txprog = txprog + "FIMMARCA:" + Environment.NewLine
            ' The gap block already ran once, so Z1 - 1 repetitions make Z1 gaps in total.
            txprog = txprog & "REPEAT MARCA FIMMARCA P" & (Definicoes.Z1 - 1) & Environment.NewLine
            txprog = txprog + "CYCLE800" + Environment.NewLine
            txprog = txprog + "G_BACK_TUNNEL" + Environment.NewLine

            txprog = txprog + "M30" + Environment.NewLine

            LOGform.Text = "Programa de desbaste"

            ' The G-code replaces the point list on the clipboard and in LOGform. The list stays
            ' available in diamtextovaoglobal.
            Clipboard.SetText(txprog)
            LOGform.Lista_de_pontos.Text = txprog
            'fim do programa de desbaste
            flaG = 0
        Finally
            ' The DXF file is released even if an exception escapes the Try block.
            If sw IsNot Nothing Then sw.Dispose()

        End Try

    End Sub

End Module
