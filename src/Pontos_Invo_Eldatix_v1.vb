' Generates a cutting program for the two flanks of a gear tooth space, plus a matching DXF
' drawing, from values typed into the Invo and Folha1 forms. ptos_invo_1 first settles the lower
' machining diameter, the rotary axis word and the incremental suffix. It then steps from the
' outer diameter DE1 toward DI1 in DivFU equal diameter steps, computing one tool-corrected flank
' point and one rotary angle per step. Each point is appended as G-code to Gline1 (flank 1) and
' Gline2 (flank 2, mirrored) for every checked plane, and is also written as a pair of mirrored
' DXF LINE entities. If a step falls below Dlimusi, a central-slot pass is built in fundotexto and
' fundotextoF2 and stepping stops. The text then goes to the clipboard and LOGform, and the DXF is
' closed with two circles and a note.
Imports System.IO

Module Pontos_Invo_Eldatix_v1

    Sub ptos_invo_1()

        ' Dlimusic is compared as a number against the base diameter of the selected side: DB1
        ' when RadioButton1 is checked, DB2 otherwise. A smaller value is replaced by that base
        ' diameter formatted to casa decimals and the user is warned, but the routine carries on
        ' with the corrected value. This check must stay before the line that reads Dlimusic into
        ' Dlimusi.
        If Invo.RadioButton1.Checked = True Then
            If Invo.Dlimusic.Text < DB1 Then
                Invo.Dlimusic.Text = FormatNumber(DB1, casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        Else
            If Invo.Dlimusic.Text < DB2 Then
                Invo.Dlimusic.Text = FormatNumber(DB2, casa)
                MsgBox("diâmetro de usinagem não pode ser menor que o diâmetro de base")
            End If
        End If

        ' DivFU is the number of diameter steps. The arrays below get DivFU + 1 slots: index 0 for
        ' the outer diameter and 1 to DivFU for the steps.
        DivFU = Invo.Ndivusic.Text   'numero de divisoes da usinagem


        ' Builds the rotary axis word written before every angle. The three axis checks are
        ' independent, so if several are ticked the later one wins (C over B over A), and if none
        ' is ticked EixoNome keeps whatever it held before. InvEixoAng adds a minus sign and
        ' IncrementalOPT opens an IC( group; for example, A with both options gives " A=IC(-".
        If Invo.EixoA.Checked Then    'parametro para definir os eixos quando há rotação
            If Not Invo.InvEixoAng.Checked Then
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " A"
                Else
                    EixoNome = " A=IC("
                End If
            Else
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " -A"
                Else
                    EixoNome = " A=IC(-"
                End If
            End If
        End If

        If Invo.EixoB.Checked Then    'parametro para definir os eixos quando há rotação
            If Not Invo.InvEixoAng.Checked Then
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " B"
                Else
                    EixoNome = " B=IC("
                End If
            Else
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " -B"
                Else
                    EixoNome = " B=IC(-"
                End If
            End If
        End If

        If Invo.EixoC.Checked Then    'parametro para definir os eixos quando há rotação
            If Not Invo.InvEixoAng.Checked Then
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " C"
                Else
                    EixoNome = " C=IC("
                End If
            Else
                If Not Invo.IncrementalOPT.Checked Then
                    EixoNome = " -C"
                Else
                    EixoNome = " C=IC(-"
                End If
            End If
        End If

        ' apAA closes the IC( group opened in EixoNome, so every line that writes EixoNome and a
        ' value must also append apAA. An incremental A move becomes " A=IC(" + value + ")". With
        ' absolute output apAA stays empty.
        Dim apAA As String = ""

        'Não apagar - para introduzir o ")" com o IC
        If Invo.IncrementalOPT.Checked Then
            apAA = apAA & ")"
        Else
            apAA = ""
        End If

        ' xo holds the working diameter of each step, and rdis and ang1 hold the two coordinates
        ' of the corrected point. DprimZ and DprimF2 hold the rotary angles in degrees for flank 1
        ' and flank 2.
        Dim xo(DivFU), yo(DivFU), rdis(DivFU), ang1(DivFU), gama(DivFU), Zo(DivFU) As Double
        Dim k As Double
        Dim DprimZ(DivFU) As Double
        Dim n As Double
        Dim DprimF2(DivFU) As Double
        Dim Gline1, Gline2 As String
        Gline1 = ""
        Gline2 = ""
        Dim passagens As Integer = 0
        Dim passagens2 As Integer = 0
        Dim dlim(DivFU) As Double
        Dim invU1, deltagama, betau1, razaoBase, gamaU, angFresa, angberr, betau2, invU2, Angferrtop, AngFerr, dferr, ferr As Double
        Dim comprRoda As Double = Invo.Compr_rodac.Text
        dferr = Invo.Dferrc.Text
        Rcferr = Invo.Rcferrc.Text
        ' ferr is the tool radius. The tool tip angle is halved and turned into radians, so an
        ' entry of 40 gives AngFerr = 20·π/180 ≈ 0.349.
        ferr = dferr / 2
        Angferrtop = Invo.AFferrc.Text
        Angferrtop = Angferrtop / 2
        AngFerr = Angferrtop * Math.PI / 180
        ' Read after the base-diameter check above, so Dlimusi already holds the corrected value.
        Dlimusi = Invo.Dlimusic.Text
        ' Clearing first means no earlier point list stays on the clipboard if the routine stops
        ' before SetText near the end.
        Clipboard.Clear()

        ' CreateText creates or overwrites the DXF named from caminho and nomearq. The Using block
        ' disposes the writer even if a later step throws. The four lines below open the ENTITIES
        ' section, which is closed by ENDSEC and EOF at the end.
        Using inifile As StreamWriter = File.CreateText(caminho + nomearq + "invo.DXF")

            'cabeçalho do ficheiro DXF
            inifile.WriteLine("0")
            inifile.WriteLine("SECTION")
            inifile.WriteLine("2")
            inifile.WriteLine("ENTITIES")

            'passagem para as variáveis do calculo dos pontos de invo
            DE1 = Folha1.DE1c.Text
            DE2 = Folha1.DE2c.Text
            DI1 = Folha1.DI1c.Text
            DI2 = Folha1.DI2c.Text
            ' Stepping starts at the outer diameter DE1.
            xo(0) = DE1
            yo(0) = DE2
            ' deltao is the diameter decrement per step, so xo(i) = DE1 − i·deltao reaches DI1
            ' exactly at i = DivFU. For example, DE1 = 100, DI1 = 80 and DivFU = 10 give deltao =
            ' 2 and xo(3) = 94.
            Dim deltao As Double = ((DE1 - DI1) / DivFU)
            Dim funcaou As Double = ((DE2 - DI2) / DivFU)

            Gline1 = Gline1 + "( Dados da roda flanco 1 )" & System.Environment.NewLine
            Gline2 = Gline2 + "( Dados da roda flanco 2 )" & System.Environment.NewLine

            'Ângulos auxiliares de cálculo dos pontos de invo
            razaoBase = DB1 / xo(0)
            betau1 = Math.Acos(razaoBase)
            invU1 = Math.Tan(betau1) - betau1
            betau2 = Math.Atan(Math.Tan(Betarad) * (xo(0) / DP1))
            invU2 = Math.Tan(betau2) - betau2

            ' gamaU has the form of the half tooth-thickness angle at a diameter: π/(2·Z1) +
            ' 2·X1·tan(Alfarad)/Z1 + evoapf − invU1. Because invU1 grows with diameter, gamaU
            ' shrinks toward the tip.
            gamaU = (3.141592653589793 + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - invU1

            ' For a spur wheel (betau2 = 0), rdis = r·sin(gamaU) and ang1 = r·cos(gamaU) with r =
            ' xo/2, which is the flank point on that circle measured from the tooth centre line. A
            ' nonzero helix angle scales the angle by cos³ and the result by 1/cos².
            rdis(0) = xo(0) * ((Math.Sin(gamaU * Math.Pow((Math.Cos(betau2)), 3))) / (Math.Pow((Math.Cos(betau2)), 2))) / 2

            ang1(0) = xo(0) * (Math.Cos(gamaU)) / 2
            angFresa = gamaU * 180 / Math.PI

            angberr = betau1 * 180 / Math.PI
            ' deltagama keeps this gamaU so that each loop step can add only the change in gamaU
            ' since the previous step.
            deltagama = gamaU

            'Rasgo central FRESA - flanco 1 e 2
            Dim cY1, cX1, ointmeio As String
            Dim delta2G1, Betatotal2 As Double
            ' dasg11 is the point's distance from the wheel centre. It is kept while the point is
            ' re-placed at angle Betatotal2.
            Dim dasg11 As Double = Math.Sqrt(Math.Pow((rdis(0)), 2) + Math.Pow((ang1(0)), 2))
            delta2G1 = Math.Atan((rdis(0) / ang1(0)))
            ' Betatotal2 simplifies to betau1 − AngFerr. XCR/YCR and XC/YC offset the point by the
            ' tool corner radius Rcferr, along the direction Betatotal2 − gamaU − AngFerr. With
            ' Rcferr = 0 both offsets are zero and the point is only rotated to Betatotal2.
            Betatotal2 = (Math.PI / 2 - (Math.PI / 2 - betau1) - AngFerr)
            XCR = Rcferr * (Math.Sin(Betatotal2 - gamaU - AngFerr))
            YCR = Rcferr * (Math.Cos(Betatotal2 - gamaU - AngFerr))
            XC = XCR - Rcferr
            YC = YCR - Rcferr
            ' rdis(0) and ang1(0) are overwritten with the corrected point, so both the first
            ' G-code feed and the first DXF line start from it rather than from the raw flank
            ' point.
            rdis(0) = Math.Cos((Betatotal2)) * dasg11 + XC
            ang1(0) = Math.Sin((Betatotal2)) * dasg11 + YC

            ' cY1 and cX1 are Strings. The Double is turned into text in the current culture,
            ' commas are replaced by dots, and Val reparses the text with a dot as separator.
            cY1 = rdis(0)
            cX1 = ang1(0)

            cY1 = Val(Replace(cY1, ",", "."))
            cX1 = Val(Replace(cX1, ",", "."))

            Dim prof, ZiniC As Double
            Dim passoUsinagem As Double = Invo.Passo_usic.Text
            Dim seccao As Double
            Dim penetracao As Double = Invo.Sobre_cortec.Text

            prof = Invo.Distsegc.Text  'distancia a que ficará a frase seguinte (outro circulo), em z

            Dim Zini As Double = Invo.Zinic.Text

            ' ZiniC is the axial approach position, one passoUsinagem short of Zini. seccao is the
            ' axial start of the slot cut, penetracao beyond Zini.
            ZiniC = Zini - passoUsinagem   'cota de posicionamento inicial
            seccao = Zini + penetracao


            'escrita do texto no Bloco de Notas
            Dim pontoUCY1 As Double = (DE1 / 2) + ferr + prof
            Dim ponto2 As Double = (DE1 / 2) + prof
            Dim pontoUCX As Double = ZiniC
            Dim ponto3 As Double = (DE1 / 2) + ferr + prof
            Dim pontoUCZ1 As Double = CDbl(cX1)
            Dim pontoUZ As Double = ZiniC
            Dim ponto4 As Double = (DE1 / 2) + ferr + prof
            Dim pontoUCX1 As Double = ZiniC
            Dim pontoUCX3 As Double = (DE1 / 2) + ferr + prof
            Dim pontoUZ1 As Double = (DE1 / 2) + prof
            Dim ponto5 As Double = ZiniC
            Dim ponto6 As Double = -(DE1 / 2) - ferr - prof
            Dim pontoUCX4 As Double = (DE1 / 2) + prof
            Dim pontoUCY As Double = ZiniC
            Dim pontoUCZ As Double = -(DE1 / 2) - ferr - prof
            Dim pontoUCX5 As Double = CDbl(cX1)
            Dim pontoUCY2 As Double = ZiniC
            Dim ponto7 As Double = -(DE1 / 2) - ferr - prof
            Dim pontoUCX2 As Double = ZiniC
            Dim pontoUCY3 As Double = -(DE1 / 2) - ferr - prof
            Dim pontoUCY4 As Double = (DE1 / 2) + prof
            Dim pontoUCY5 As Double = ZiniC

            ' Planoxyz uses Y as the radial coordinate, Z as the second coordinate and X as the
            ' axial one. The sequence is: rapid to the clearance point, rapid the rotary axis to
            ' zero, lower, move to the point's second coordinate, then feed to the first point
            ' with its angle. Flank 2 repeats this mirrored in Y.
            If Invo.Planoxyz.Checked = True Then
                ' With k and n at zero, the first incremental angle equals its absolute value,
                ' measured from the preceding rapid to zero on the rotary axis.
                k = 0

                ' The angle is Betatotal2 − gamaU − AngFerr in degrees; for 0.5 rad it is about
                ' 28.648.
                DprimZ(0) = ((Betatotal2 - gamaU - AngFerr) * 180 / Math.PI)
                If Invo.IncrementalOPT.Checked Then DprimZ(0) = DprimZ(0) - k 'decide se é acrescentado ao resultado anterior o incremento

                'escrita do texto no Bloco de Notas
                Gline1 = Gline1 + "G0 Y" & FormatNumber(pontoUCY1, 3) & " X" & FormatNumber(pontoUCX, 3) & System.Environment.NewLine
                Gline1 = Gline1 & "G0 " & EixoNome & FormatNumber(k, 3) & apAA & System.Environment.NewLine

                Gline1 = Gline1 + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 Y" & FormatNumber(ponto3, 3) & " Z" & FormatNumber(pontoUCZ1, 3) & " X" & FormatNumber(pontoUZ, 3) & System.Environment.NewLine

                Gline1 = Gline1 + "G1 Y" & FormatNumber(cY1 + ferr, 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(0), 3) & apAA & System.Environment.NewLine

                n = 0

                ' The flank 2 angle is 180 minus the flank 1 angle, so 28.648 becomes 151.352.
                DprimF2(0) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                If Invo.IncrementalOPT.Checked Then DprimF2(0) = DprimF2(0) - n 'decide se é acrescentado ao resultado anterior o incremento

                Gline2 = Gline2 + "G0 Y" & FormatNumber(ponto6, 3) & " X" & FormatNumber(pontoUCY, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G0 " & EixoNome & FormatNumber(n, 3) & apAA & System.Environment.NewLine
                Gline2 = Gline2 + "G0 Z" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 Y" & FormatNumber(pontoUCZ, 3) & " Z" & FormatNumber(pontoUCX5, 3) & " X" & FormatNumber(pontoUCY2, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 Y" & FormatNumber(-(cY1 + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(0), 3) & apAA & System.Environment.NewLine
            End If


            'plano YZ - Plano actual Y+ (Lado da tábua que é "cortado" primeiro) Z+ (lado da tábua onde fica presa na torre)
            'e X só para o movimento de ferramenta (entrada e saída do corte para retorno do eixo de rotação da torre) sem serem considerados como pontos
            If Invo.Planoyzx.Checked = True Then
                ' Planoyzx writes the same moves with Y negated and X and Z exchanged on the point
                ' moves.
                k = 0

                DprimZ(0) = ((Betatotal2 - gamaU - AngFerr) * 180 / Math.PI)
                If Invo.IncrementalOPT.Checked Then DprimZ(0) = DprimZ(0) - k 'decide se é acrescentado ao resultado anterior o incremento

                'escrita do texto no Bloco de Notas
                Gline1 = Gline1 + "G0 Y" & FormatNumber(-pontoUCY1, 3) & " X" & FormatNumber(pontoUCX, 3) & System.Environment.NewLine
                Gline1 = Gline1 & "G0 " & EixoNome & FormatNumber(k, 3) & apAA & System.Environment.NewLine

                Gline1 = Gline1 + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 Y" & FormatNumber(-ponto3, 3) & " X" & FormatNumber(pontoUCZ1, 3) & " Z" & FormatNumber(pontoUZ, 3) & System.Environment.NewLine

                Gline1 = Gline1 + "G1 Y" & FormatNumber(-(cY1 + ferr), 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(0), 3) & apAA & System.Environment.NewLine

                n = 0

                DprimF2(0) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                If Invo.IncrementalOPT.Checked Then DprimF2(0) = DprimF2(0) - n 'decide se é acrescentado ao resultado anterior o incremento

                Gline2 = Gline2 + "G0 Y" & FormatNumber(-ponto6, 3) & " X" & FormatNumber(pontoUCY, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G0 " & EixoNome & FormatNumber(n, 3) & apAA & System.Environment.NewLine
                Gline2 = Gline2 + "G0 Z" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 Y" & FormatNumber(-pontoUCZ, 3) & " X" & FormatNumber(pontoUCX5, 3) & " Z" & FormatNumber(pontoUZ, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 Y" & FormatNumber(cY1 + ferr, 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(0), 3) & apAA & System.Environment.NewLine
            End If


            'plano F5-X-(Y) - SEMPRE POSITIVO
            If Invo.PlanoF5X.Checked = True Then
                ' PlanoF5X puts the radial coordinate on X, negative for flank 1 and positive for
                ' flank 2, with Y axial and Z the second coordinate. Each checked plane appends
                ' its own block, so ticking several planes concatenates several programs into one
                ' text.
                k = 0

                DprimZ(0) = ((Betatotal2 - gamaU - AngFerr) * 180 / Math.PI)
                If Invo.IncrementalOPT.Checked Then DprimZ(0) = DprimZ(0) - k 'decide se é acrescentado ao resultado anterior o incremento

                'escrita do texto no Bloco de Notas
                Gline1 = Gline1 + "G0 X" & FormatNumber(-pontoUCY1, 3) & " Y" & FormatNumber(pontoUCX, 3) & System.Environment.NewLine
                Gline1 = Gline1 & "G0 " & EixoNome & FormatNumber(k, 3) & apAA & System.Environment.NewLine

                Gline1 = Gline1 + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 X" & FormatNumber(-ponto3, 3) & " Z" & FormatNumber(pontoUCZ1, 3) & " Y" & FormatNumber(pontoUZ, 3) & System.Environment.NewLine

                Gline1 = Gline1 + "G1 X" & FormatNumber(-(cY1 + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(0), 3) & apAA & System.Environment.NewLine

                n = 0

                DprimF2(0) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                If Invo.IncrementalOPT.Checked Then DprimF2(0) = DprimF2(0) - n 'decide se é acrescentado ao resultado anterior o incremento

                Gline2 = Gline2 + "G0 X" & FormatNumber(-ponto6, 3) & " Y" & FormatNumber(pontoUCY, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G0 " & EixoNome & FormatNumber(n, 3) & apAA & System.Environment.NewLine
                Gline2 = Gline2 + "G0 Z" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 X" & FormatNumber(-pontoUCZ, 3) & " Z" & FormatNumber(pontoUCX5, 3) & " Y" & FormatNumber(pontoUCY2, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 X" & FormatNumber(cY1 + ferr, 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(0), 3) & apAA & System.Environment.NewLine
            End If

            Dim bbA As String
            Dim folgarc As Double

            'Aproveitamento de dentes longos - Caso mais generalizado
            For i = 1 To DivFU 'faz até chegar à ultima passagem
                deltav1 = i  'indexação dos diâmetros
                xo(deltav1) = xo(0) - (deltao * deltav1)    'diâmetro primitivo  (Do)
                If xo(deltav1) < Dlimusi Then   'Dlimusi é o diâmetro termo da roda, menor que os DB mas maior que os DFs
                    xo(deltav1) = Dlimusi
                    passagens = 1  'define que há roda com DF, ou seja invo não completamente terminada
                End If

                'Ângulos auxiliares de cálculo dos pontos de invo
                razaoBase = DB1 / xo(deltav1)
                betau1 = Math.Acos(razaoBase)
                invU1 = Math.Tan(betau1) - betau1

                betau2 = Math.Atan(Math.Tan(Betarad) * (xo(deltav1) / DP1))
                invU2 = Math.Tan(betau2) - betau2

                gamaU = (3.141592653589793 + (4 * X1 * Math.Tan(Alfarad))) / (Z1 * 2) + evoapf - invU1

                rdis(deltav1) = xo(deltav1) * ((Math.Sin(gamaU * Math.Pow((Math.Cos(betau2)), 3))) / (Math.Pow((Math.Cos(betau2)), 2))) / 2  'dist radial pto na roda
                ang1(deltav1) = xo(deltav1) * (Math.Cos(gamaU)) / 2    'divide por 2 pois é um raio

                ' Keeps the raw point before tool correction, for the slot pass if this step ends
                ' the loop.
                Xrasgocentral = rdis(deltav1)
                Yrasgocentral = ang1(deltav1)

                dasg11 = Math.Sqrt(Math.Pow((rdis(deltav1)), 2) + Math.Pow((ang1(deltav1)), 2))
                delta2G1 = Math.Atan((rdis(deltav1) / ang1(deltav1)))
                ' Unlike the first point, this adds gamaU − deltagama, the change since the
                ' previous step. deltagama still holds the previous gamaU here and is updated only
                ' further down, so moving that update above this line would make the term zero.
                Betatotal2 = (Math.PI / 2 - (Math.PI / 2 - betau1 - (gamaU - deltagama)) - AngFerr)
                XCR = Rcferr * (Math.Sin(Betatotal2 - gamaU - AngFerr))
                YCR = Rcferr * (Math.Cos(Betatotal2 - gamaU - AngFerr))
                XC = XCR - Rcferr
                YC = YCR - Rcferr
                rdis(deltav1) = Math.Cos((Betatotal2)) * dasg11 + XC
                ang1(deltav1) = Math.Sin((Betatotal2)) * dasg11 + YC

                ' Folha1.virg serves as a text scratch for the comma-to-dot conversion, and its
                ' Text ends up holding the last number written.
                Folha1.virg.Text = rdis(deltav1)
                cY1 = Val(Replace(Folha1.virg.Text, ",", "."))
                Folha1.virg.Text = ang1(deltav1)
                cX1 = Val(Replace(Folha1.virg.Text, ",", "."))

                angFresa = gamaU * 180 / Math.PI
                angberr = betau1 * 180 / Math.PI

                deltagama = gamaU

                'escrita do texto no Bloco de Notas
                ' In incremental output k and n add up the increments written so far, so they hold
                ' the previous point's absolute angle. Absolute output does not use them.
                If Invo.Planoxyz.Checked = True Then
                    ' Example in incremental mode: absolute angles of 10, 12 and 15 give DprimZ
                    ' values of 10, then 12 − 10 = 2 with k = 10, then 15 − 12 = 3 with k = 12. In
                    ' absolute mode k and n still grow, but the angles are written unchanged.
                    k = k + DprimZ(deltav1 - 1)
                    DprimZ(deltav1) = (Betatotal2 - gamaU - AngFerr) * 180 / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimZ(deltav1) = DprimZ(deltav1) - k

                    ' The radial word is cY1 + ferr, shifting the corrected point by the tool
                    ' radius. Flank 2 writes −(cY1 + ferr) with its mirrored angle.
                    Gline1 = Gline1 + "G1 Y" & FormatNumber(cY1 + ferr, 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(deltav1), 3) & apAA & System.Environment.NewLine

                    n = n + DprimF2(deltav1 - 1)
                    DprimF2(deltav1) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimF2(deltav1) = DprimF2(deltav1) - n

                    Gline2 = Gline2 + "G1 Y" & FormatNumber(-(cY1 + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(deltav1), 3) & apAA & System.Environment.NewLine
                End If

                ' Same step for Planoyzx, with the radial sign swapped between flanks and X
                ' carrying the second coordinate.
                If Invo.Planoyzx.Checked = True Then
                    k = k + DprimZ(deltav1 - 1)
                    DprimZ(deltav1) = (Betatotal2 - gamaU - AngFerr) * 180 / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimZ(deltav1) = DprimZ(deltav1) - k

                    Gline1 = Gline1 + "G1 Y" & FormatNumber(-(cY1 + ferr), 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(deltav1), 3) & apAA & System.Environment.NewLine

                    n = n + DprimF2(deltav1 - 1)
                    DprimF2(deltav1) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimF2(deltav1) = DprimF2(deltav1) - n

                    Gline2 = Gline2 + "G1 Y" & FormatNumber(cY1 + ferr, 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(deltav1), 3) & apAA & System.Environment.NewLine
                End If

                ' Same step for PlanoF5X, with X radial and Z as the second coordinate.
                If Invo.PlanoF5X.Checked = True Then
                    k = k + DprimZ(deltav1 - 1)
                    DprimZ(deltav1) = (Betatotal2 - gamaU - AngFerr) * 180 / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimZ(deltav1) = DprimZ(deltav1) - k

                    Gline1 = Gline1 + "G1 X" & FormatNumber(-(cY1 + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(deltav1), 3) & apAA & System.Environment.NewLine

                    n = n + DprimF2(deltav1 - 1)
                    DprimF2(deltav1) = ((3.141592653589793 - (Betatotal2 - gamaU - AngFerr)) * 180) / Math.PI
                    If Invo.IncrementalOPT.Checked Then DprimF2(deltav1) = DprimF2(deltav1) - n

                    Gline2 = Gline2 + "G1 X" & FormatNumber(cY1 + ferr, 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(deltav1), 3) & apAA & System.Environment.NewLine
                End If

                'escrita da linha
                If deltav1 >= 1 Then

                    inifile.WriteLine("0")
                    inifile.WriteLine("LINE")
                    inifile.WriteLine("5")
                    inifile.WriteLine("76")
                    inifile.WriteLine("8")
                    inifile.WriteLine("0")
                    inifile.WriteLine("10")
                    Folha1.virg.Text = rdis(deltav1 - 1)
                    cY1 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(cY1)

                    inifile.WriteLine("20")
                    Folha1.virg.Text = ang1(deltav1 - 1)
                    cX1 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(cX1)

                    inifile.WriteLine("11")
                    Folha1.virg.Text = rdis(deltav1)
                    xx2 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(xx2)

                    inifile.WriteLine("21")
                    Folha1.virg.Text = ang1(deltav1)
                    ointmeio = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(ointmeio)
                    inifile.WriteLine("31")
                    inifile.WriteLine("0.0")

                    inifile.WriteLine("0")
                    inifile.WriteLine("LINE")
                    inifile.WriteLine("5")
                    inifile.WriteLine("76")
                    inifile.WriteLine("8")
                    inifile.WriteLine("0")
                    inifile.WriteLine("10")
                    Folha1.virg.Text = (-1 * rdis(deltav1 - 1))
                    cY1 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(cY1)

                    inifile.WriteLine("20")
                    Folha1.virg.Text = ang1(deltav1 - 1)
                    cX1 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(cX1)

                    inifile.WriteLine("11")
                    Folha1.virg.Text = (-1 * rdis(deltav1))
                    xx2 = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(xx2)

                    inifile.WriteLine("21")
                    Folha1.virg.Text = ang1(deltav1)
                    ointmeio = Replace(Folha1.virg.Text, ",", ".")
                    inifile.WriteLine(ointmeio)
                    inifile.WriteLine("31")
                    inifile.WriteLine("0.0")
                End If

                ' Reset on every step, so only the step that hits the clamp leaves slot moves
                ' here. If the loop ends without a clamp, both strings hold just their header
                ' line.
                fundotexto = ""
                fundotextoF2 = ""
                fundotexto = fundotexto + "( Rasgo central da roda flanco 1 )" & System.Environment.NewLine
                fundotextoF2 = fundotextoF2 + "( Rasgo central da roda flanco 2 )" & System.Environment.NewLine

                If passagens = 1 Then

                    '..............rasgo central
                    dasg11 = Math.Sqrt(Math.Pow((Xrasgocentral), 2) + Math.Pow((Yrasgocentral), 2))
                    delta2G1 = Math.Atan((Xrasgocentral / Yrasgocentral))

                    Betatotal2 = ((180 / Z1) * Math.PI / 180) - delta2G1

                    rdis(DivFU) = Math.Cos((Betatotal2)) * dasg11
                    ang1(DivFU) = -(Math.Sin((Betatotal2)) * dasg11)

                    Folha1.virg.Text = rdis(DivFU)
                    cY1 = Val(Replace(Folha1.virg.Text, ",", "."))
                    Folha1.virg.Text = ang1(DivFU)
                    cX1 = Val(Replace(Folha1.virg.Text, ",", "."))

                    angFresa = gamaU * 180 / Math.PI
                    angberr = betau1 * 180 / Math.PI
                    deltagama = gamaU

                    If Invo.Planoxyz.Checked = True Then    'escrita no notepad
                        ' The slot angle is fixed at −180/Z1 for flank 1 and 180 + 180/Z1 for
                        ' flank 2, so Z1 = 20 gives −9 and 189. In incremental mode it subtracts
                        ' what the DivFU slot held before: the value written for that step if the
                        ' loop reached DivFU, otherwise the array's initial zero.
                        k = DprimZ(DivFU)
                        DprimZ(DivFU) = -(180 / Z1)   'EXTERIOR POSITIVO, VAI SER NEGATIVO NA MÁQUINA
                        If Invo.IncrementalOPT.Checked Then DprimZ(DivFU) = DprimZ(DivFU) - k

                        ' Slot sequence: rapid to clearance at axial seccao, lower, move to the
                        ' slot point, feed radially to DI1/2 + ferr with the slot angle, feed
                        ' axially to Zini − comprRoda − penetracao, then retract. For example,
                        ' Zini = 0, comprRoda = 30 and penetracao = 2 run the cut from 2 to −32.
                        fundotexto = fundotexto + "G0 Y" & FormatNumber(pontoUCY1, 3) & " X" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 Y" & FormatNumber(ponto3, 3) & " Z" & FormatNumber(pontoUCZ1, 3) & " X" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        fundotexto = fundotexto + "G1 Y" & FormatNumber((DI1 / 2) + ferr, 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(DivFU), 3) & apAA & System.Environment.NewLine

                        fundotexto = fundotexto + "G1 X" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine

                        fundotexto = fundotexto + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine

                        n = DprimF2(DivFU)
                        DprimF2(DivFU) = 180 + (180 / Z1)
                        If Invo.IncrementalOPT.Checked Then DprimF2(DivFU) = DprimF2(DivFU) - n

                        fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(ponto6, 3) & " X" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(pontoUCZ, 3) & " Z" & FormatNumber(pontoUCX5, 3) & " X" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        fundotextoF2 = fundotextoF2 + "G1 Y" & FormatNumber(-((DI1 / 2) + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(DivFU), 3) & apAA & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G1 X" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine

                        fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                    End If

                    ' Planoyzx variant: Y is negated, Z carries the axial cut and X the lowering.
                    If Invo.Planoyzx.Checked = True Then
                        k = DprimZ(DivFU)
                        DprimZ(DivFU) = -(180 / Z1)
                        If Invo.IncrementalOPT.Checked Then DprimZ(DivFU) = DprimZ(DivFU) - k

                        fundotexto = fundotexto + "G0 Y" & FormatNumber(-pontoUCY1, 3) & " Z" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 X" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 Y" & FormatNumber(-ponto3, 3) & " X" & FormatNumber(pontoUCZ1, 3) & " Z" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        fundotexto = fundotexto + "G1 Y" & FormatNumber(-((DI1 / 2) + ferr), 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(DivFU), 3) & apAA & System.Environment.NewLine
                        fundotexto = fundotexto + "G1 Z" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 X" & FormatNumber(ponto2, 3) & System.Environment.NewLine

                        n = DprimF2(DivFU)
                        DprimF2(DivFU) = 180 + (180 / Z1)
                        If Invo.IncrementalOPT.Checked Then DprimF2(DivFU) = DprimF2(DivFU) - n

                        fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(-ponto6, 3) & " Z" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 X" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 Y" & FormatNumber(-pontoUCZ, 3) & " X" & FormatNumber(pontoUCX5, 3) & " Z" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        ' The double negation leaves +(DI1/2 + ferr), the mirror of flank 1's
                        ' radial value.
                        fundotextoF2 = fundotextoF2 + "G1 Y" & FormatNumber(-(-((DI1 / 2) + ferr)), 3) & " X" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(DivFU), 3) & apAA & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G1 Z" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine

                        fundotextoF2 = fundotextoF2 + "G0 X" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                    End If

                    ' PlanoF5X variant, with X radial, Y axial and Z for lowering.
                    If Invo.PlanoF5X.Checked = True Then
                        k = DprimZ(DivFU)
                        DprimZ(DivFU) = -(180 / Z1)
                        If Invo.IncrementalOPT.Checked Then DprimZ(DivFU) = DprimZ(DivFU) - k

                        fundotexto = fundotexto + "G0 X" & FormatNumber(-pontoUCY1, 3) & " Y" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 X" & FormatNumber(-ponto3, 3) & " Z" & FormatNumber(pontoUCZ1, 3) & " Y" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        fundotexto = fundotexto + "G1 X" & FormatNumber(-((DI1 / 2) + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimZ(DivFU), 3) & apAA & System.Environment.NewLine
                        fundotexto = fundotexto + "G1 Y" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine
                        fundotexto = fundotexto + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine

                        n = DprimF2(DivFU)
                        DprimF2(DivFU) = 180 + (180 / Z1)
                        If Invo.IncrementalOPT.Checked Then DprimF2(DivFU) = DprimF2(DivFU) - n

                        fundotextoF2 = fundotextoF2 + "G0 X" & FormatNumber(-ponto6, 3) & " Y" & FormatNumber(seccao, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(pontoUCX4, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 X" & FormatNumber(-pontoUCZ, 3) & " Z" & FormatNumber(pontoUCX5, 3) & " Y" & FormatNumber(seccao, 3) & System.Environment.NewLine

                        fundotextoF2 = fundotextoF2 + "G1 X" & FormatNumber(((DI1 / 2) + ferr), 3) & " Z" & FormatNumber(cX1, 3) & EixoNome & FormatNumber(DprimF2(DivFU), 3) & apAA & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G1 Y" & FormatNumber(Zini - comprRoda - penetracao, 3) & System.Environment.NewLine
                        fundotextoF2 = fundotextoF2 + "G0 Z" & FormatNumber(ponto2, 3) & System.Environment.NewLine
                    End If

                    'linha para formar ponto completo quando a passagem tem tamanho mínimo exigido
                    If deltav1 > 1 Then
                        inifile.WriteLine("0")
                        inifile.WriteLine("LINE")
                        inifile.WriteLine("5")
                        inifile.WriteLine("76")
                        inifile.WriteLine("8")
                        inifile.WriteLine("0")
                        inifile.WriteLine("10")
                        Folha1.virg.Text = rdis(deltav1)
                        cY1 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(cY1)

                        inifile.WriteLine("20")
                        Folha1.virg.Text = ang1(deltav1)
                        cX1 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(cX1)

                        inifile.WriteLine("11")
                        Folha1.virg.Text = rdis(DivFU)
                        xx2 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(xx2)

                        inifile.WriteLine("21")
                        Folha1.virg.Text = ang1(DivFU)
                        ointmeio = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(ointmeio)
                        inifile.WriteLine("31")
                        inifile.WriteLine("0.0")

                        inifile.WriteLine("0")
                        inifile.WriteLine("LINE")
                        inifile.WriteLine("5")
                        inifile.WriteLine("76")
                        inifile.WriteLine("8")
                        inifile.WriteLine("0")
                        inifile.WriteLine("10")
                        Folha1.virg.Text = (-1 * rdis(deltav1))
                        cY1 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(cY1)

                        inifile.WriteLine("20")
                        Folha1.virg.Text = ang1(deltav1)
                        cX1 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(cX1)

                        inifile.WriteLine("11")
                        Folha1.virg.Text = (-1 * rdis(DivFU))
                        xx2 = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(xx2)

                        inifile.WriteLine("21")
                        Folha1.virg.Text = ang1(DivFU)
                        ointmeio = Replace(Folha1.virg.Text, ",", ".")
                        inifile.WriteLine(ointmeio)
                        inifile.WriteLine("31")
                        inifile.WriteLine("0.0")
                    End If

                    ' Stepping ends after the clamped point, so the clamped diameter is written
                    ' only once.
                    Exit For
                End If

            Next


            'texto no bloco de notas na final da passagem lateral
            folgarc = Invo.FolgaRCc.Text
            If passagens = 0 Then cX1 = ang1(DivFU)

            If Invo.Planoxyz.Checked = True Then
                Gline1 = Gline1 + "G1 Z" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G1 Y" & FormatNumber(ponto4, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 Z" & FormatNumber(pontoUZ1, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G1 Z" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 Y" & FormatNumber(ponto7, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 Z" & FormatNumber(pontoUCY4, 3) & System.Environment.NewLine
                ' Flank 2 ends with a rapid back to flank 1's radial start position.
                Gline2 = Gline2 + "(retorno para ponto inicial)" & System.Environment.NewLine
                Gline2 = Gline2 + "G0 Y" & FormatNumber(pontoUCY1, 3) & System.Environment.NewLine
            End If

            If Invo.Planoyzx.Checked = True Then
                Gline1 = Gline1 + "G1 X" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G1 Y" & FormatNumber(-ponto4, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 X" & FormatNumber(pontoUZ1, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G1 X" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 Y" & FormatNumber(-ponto7, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 X" & FormatNumber(pontoUCY4, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "(retorno para ponto inicial)" & System.Environment.NewLine
                Gline2 = Gline2 + "G0 Y" & FormatNumber(-pontoUCY1, 3) & System.Environment.NewLine
            End If

            If Invo.PlanoF5X.Checked = True Then
                Gline1 = Gline1 + "G1 Z" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G1 X" & FormatNumber(-ponto4, 3) & System.Environment.NewLine
                Gline1 = Gline1 + "G0 Z" & FormatNumber(pontoUZ1, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G1 Z" & FormatNumber(cX1 + folgarc, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "G1 X" & FormatNumber(-ponto7, 3) & System.Environment.NewLine

                Gline2 = Gline2 + "G0 Z" & FormatNumber(pontoUCY4, 3) & System.Environment.NewLine
                Gline2 = Gline2 + "(retorno para ponto inicial)" & System.Environment.NewLine
                Gline2 = Gline2 + "G0 X" & FormatNumber(-pontoUCY1, 3) & System.Environment.NewLine
            End If

            ' With Canal_central ticked, the slot passes come before both flank passes. bbA always
            ' contains at least the two flank headers, so it is never empty, which
            ' Clipboard.SetText would reject.
            If Invo.Canal_central.Checked = True Then
                bbA = fundotexto + fundotextoF2 + Gline1 + Gline2
            Else
                bbA = Gline1 + Gline2
            End If

            'Colocação dos pontos no bloco de notas
            Clipboard.SetText(bbA)
            ' The same text is shown in LOGform's list.
            LOGform.Lista_de_pontos.Text = bbA

            ' Two reference CIRCLE entities centred on the origin, with radii DE1/2 and DI1/2.
            ' Group 330 is the owner handle, 100 marks subclasses and 40 is the radius.
            inifile.WriteLine("0")
            inifile.WriteLine("CIRCLE")
            inifile.WriteLine("5")
            inifile.WriteLine("76")
            inifile.WriteLine("330")
            inifile.WriteLine("1F")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbEntity")
            inifile.WriteLine("8")
            inifile.WriteLine("0")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbCircle")
            inifile.WriteLine("10")
            inifile.WriteLine("0.0")
            inifile.WriteLine("20")
            inifile.WriteLine("0.0")
            inifile.WriteLine("30")
            inifile.WriteLine("0.0")
            inifile.WriteLine("40")
            Folha1.virg.Text = DE1 / 2
            ointmeio = Replace(Folha1.virg.Text, ",", ".")
            inifile.WriteLine(ointmeio)

            inifile.WriteLine("0")
            inifile.WriteLine("CIRCLE")
            inifile.WriteLine("5")
            inifile.WriteLine("76")
            inifile.WriteLine("330")
            inifile.WriteLine("1F")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbEntity")
            inifile.WriteLine("8")
            inifile.WriteLine("0")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbCircle")
            inifile.WriteLine("10")
            inifile.WriteLine("0.0")
            inifile.WriteLine("20")
            inifile.WriteLine("0.0")
            inifile.WriteLine("30")
            inifile.WriteLine("0.0")
            inifile.WriteLine("40")
            Folha1.virg.Text = DI1 / 2
            ointmeio = Replace(Folha1.virg.Text, ",", ".")
            inifile.WriteLine(ointmeio)

            'Texto informativo
            inifile.WriteLine("0")
            inifile.WriteLine("TEXT")
            inifile.WriteLine("5")
            inifile.WriteLine("77")
            inifile.WriteLine("330")
            inifile.WriteLine("1F")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbEntity")
            inifile.WriteLine("8")
            inifile.WriteLine("0")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbText")
            inifile.WriteLine("10")
            inifile.WriteLine("0.0")
            inifile.WriteLine("20")
            ' The note is placed 50 units below the outer circle, with a text height of 10.
            Folha1.virg.Text = (-1 * (DE1 / 2)) - 50
            ointmeio = Replace(Folha1.virg.Text, ",", ".")
            inifile.WriteLine(ointmeio)

            inifile.WriteLine("30")
            inifile.WriteLine("0.0")
            inifile.WriteLine("40")
            inifile.WriteLine("10.0")
            inifile.WriteLine("1")
            inifile.WriteLine("Desenho gerado sem folga nos dentes")
            inifile.WriteLine("100")
            inifile.WriteLine("AcDbText")

            'fim do programa
            inifile.WriteLine("0")
            inifile.WriteLine("ENDSEC")
            inifile.WriteLine("0")
            inifile.WriteLine("EOF")
            ' Flushes before the Using block disposes the writer.
            inifile.Flush()
        End Using
        passagens = 0

    End Sub

End Module
