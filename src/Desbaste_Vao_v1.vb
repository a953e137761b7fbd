''' <summary>
''' Computes the tool positions that clear one tooth gap of wheel 1 from its involute flank, writes
''' them to a DXF drawing and a plain coordinate list, and then calls a routine chosen by MAQCOM to
''' build the CNC program text. Desb_vao_1 walks the flank from the outer diameter DE1 inward in 100
''' diameter steps. Each point passes through Gira_pontos_1 via the shared x1a0, y1a0 and angrot
''' inputs and the x1af, y1af outputs, and the walk records where the flank reaches each lateral
''' tool level. The levels are copied into the shared Xdesbtotal and Ydesbtotal arrays, with
''' NPDVtotal as the last index, and tool and process values are stored in shared variables just
''' before the machine routine is called. Inputs come from text boxes on the Invo and Folha1 forms;
''' results go to LOGform, the clipboard and global strings.
''' </summary>
Module Desbaste_Vao_v1
    ''' <summary>
    ''' Works in three phases while both files are open. First the flank walk fills X2/Y2 and the
    ''' ydesb/xdesb levels. Then the fixed drawing (circles, radial lines, title) is written and
    ''' Xdesbtotal/Ydesbtotal are assembled. Last come the optional 162 tool passes and the machine
    ''' dispatch. Both output files are created fresh on each call, replacing earlier files at the
    ''' same path.
    ''' </summary>
    Sub Desb_vao_1()

        ' MAQCOM = 1 is handled entirely by grob_desbaste_1: no profile is computed and neither
        ' output file is touched here.
        If MAQCOM = 1 Then
            Call grob_desbaste_1()
        Else
            ' Machines 3 and 4 only get this warning. The whole calculation and both files are
            ' still produced, and the program text is later set to a placeholder instead of a
            ' machine routine's output.
            If MAQCOM = 3 Or MAQCOM = 4 Then
                MsgBox("Por favor defina a máquina CNC")
            End If
            Z2 = 0

            Dim ja As Double         'ângulo de pressão em qualquer ponto alfa do perfil
            Dim jc As Double         ' ângulo de pressão no ponto de diametro primitivo
            Dim inv_jc As Double     'inv - Ângulo auxiliar
            Dim a As Double
            Dim b As Double
            Dim c As Double
            Dim Numero_de_pontos As Integer
            ' All profile arrays below run from index 0 to 100, so they hold 101 points: index 0
            ' at DE1 plus 100 steps. Slot 100 of X2/Y2 is also reused to hold the root point once
            ' the base circle is reached.
            Numero_de_pontos = 100
            ' Dexterno(k) is the diameter of profile point k. It steps down from DE1 by delta per
            ' point and never goes below DB1.
            Dim Dexterno(Numero_de_pontos) As Double   'diametro externo
            Dim Dinterno(Numero_de_pontos) As Double   'diametro interno
            Dim X2(Numero_de_pontos) As Double
            Dim Y2(Numero_de_pontos) As Double
            Dim X1v(Numero_de_pontos) As Double       'coordenadas do perfil direito roda 1
            Dim Y1v(Numero_de_pontos) As Double
            Dim diamtexto As String = ""
            ' quad flags that the step diameter has been clamped to DB1. Once it is set, the root
            ' closing segment is drawn and the flank walk stops.
            Dim quad As Integer
            quad = 0
            Dim ponto_de_rasgo(Numero_de_pontos) As Double 'maior diametro de ponto

            ' Text boxes are converted implicitly throughout; a non-numeric entry here raises
            ' InvalidCastException before any file is opened.
            DUI = Invo.DUIc.Text

            ' The clipboard is later filled with the point list and then replaced by the program
            ' text, so only the program text remains at the end.
            Clipboard.Clear()
            'criar arquivo de matriz "txt"
            Using sw As System.IO.StreamWriter = System.IO.File.CreateText(caminho & "Matrix_vao.txt")
                ' Only IOException from the DXF part is caught. The coordinate text file is opened
                ' outside this Try, so a failure to create it, or any other exception, propagates
                ' to the caller.
                Try
                    '  Criar arquivo dxf
                    Using sw2 As System.IO.StreamWriter = System.IO.File.CreateText(caminho & nomearq & "_vao.DXF")
                        'escrever cabeçalho
                        sw2.WriteLine("0")
                        sw2.WriteLine("SECTION")
                        sw2.WriteLine("2")
                        sw2.WriteLine("ENTITIES")

                        ' DE1 and DI1 bound the walk: the first point lies on DE1 and the steps
                        ' head toward DI1.
                        DE1 = Folha1.DE1c.Text
                        DI1 = Folha1.DI1c.Text
                        ' Difint is kept so that DI1 + Difint gives back DUI in the single 162
                        ' pass further down.
                        Difint = DUI - DI1
                        Dexterno(0) = DE1
                        Dim delta As Double

                        ' This is the step in diameter between profile points. Example: DE1 = 120
                        ' and DI1 = 100 give delta = 0.2, so 100 steps would end exactly on DI1 if
                        ' the base circle DB1 did not stop the walk first.
                        delta = (DE1 - DI1) / Numero_de_pontos

                        diamtexto = diamtexto & " Dados da roda 1 " & Environment.NewLine

                        ' At a diameter D on the involute, cos a = DB1 / D gives the pressure
                        ' angle a, and c = tan a - a is its involute. Example: DB1 = 94 and D =
                        ' 100 give b = 0.94, a ≈ 0.348 rad and c ≈ 0.0149. Math.Acos returns NaN
                        ' for b > 1, which is why later steps clamp D to DB1.
                        b = DB1 / Dexterno(0)
                        a = Math.Acos(b)
                        c = Math.Tan(a) - a

                        ' jc scales the tangent of Betarad by D / DP1. With Betarad = 0 it is 0,
                        ' and the helix terms in Y2 drop out.
                        jc = Math.Atan(Math.Tan(Betarad) * (Dexterno(0) / DP1))
                        inv_jc = Math.Tan(jc) - jc
                        ' The first term is π/(2·Z1) plus 2·X1·tan(Alfarad)/Z1. evoapf is added
                        ' and the involute c at this diameter is subtracted, so ja falls as D
                        ' grows toward DE1. Example: Z1 = 20 and X1 = 0 make the first term π/40 ≈
                        ' 0.0785 rad.
                        ja = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - c
                        ' With jc = 0 this is (D/2)·sin(ja), so together with X2 below the point
                        ' lies at radius D/2 and angle ja. A nonzero jc scales the angle by cos³jc
                        ' and the result by 1/cos²jc.
                        Y2(0) = Dexterno(0) * (Math.Sin(ja * Math.Cos(jc) ^ 3) / Math.Cos(jc) ^ 2) / 2

                        ' X2 uses ja unscaled, so for a nonzero jc the point is no longer exactly
                        ' at radius D/2.
                        X2(0) = Dexterno(0) * Math.Cos(ja) / 2
                        ' Gira_pontos_1 takes its input from the shared x1a0, y1a0 and angrot and
                        ' leaves its output in x1af, y1af, so these must be set right before each
                        ' call.
                        x1a0 = X2(0)
                        y1a0 = Y2(0)

                        ' angrot is minus half a tooth pitch in degrees, with 20 more taken off
                        ' when the 162 option is checked. Example: Z1 = 20 gives -9, or -29 with
                        ' the option.
                        If Invo.RBF162desb.Checked = False Then
                            angrot = -360 / (Z1 * 2)

                        Else : angrot = -360 / (Z1 * 2) - 20

                        End If
                        ' From here on X2/Y2 hold the output of Gira_pontos_1, not the raw polar
                        ' point. All levels and drawings use these values.
                        Call Gira_pontos_1()
                        X2(0) = x1af
                        Y2(0) = y1af
                        Dim zzstr, yystr, aastr, bbstr As String
                        ' diamtexto collects one "x,y" line per profile point; it goes to the
                        ' clipboard, the log form and diamtextovaoglobal.
                        zzstr = X2(0) : yystr = Y2(0)
                        diamtexto = diamtexto & zzstr & "," & yystr & Environment.NewLine

                        '  FAZER O CÁLCULO DOS PONTOS QUE SERÃO REMOVIDOS

                        Dim Passo_lat As Single
                        Dim Meio_lin_dest As Single
                        ' Passo_lat is the lateral spacing of the tool levels and Meio_lin_dest is
                        ' half the LferrDc width; both are Single.
                        Passo_lat = Invo.Passo_latc.Text
                        Meio_lin_dest = Invo.LferrDc.Text / 2


                        ' This counts the lateral steps from Meio_lin_dest out to -Y2(0), the
                        ' flank's Y at DE1, rounded down by Int. Example: Y2(0) = -10,
                        ' Meio_lin_dest = 2 and Passo_lat = 1.5 give Int(8 / 1.5) = 5. The code
                        ' below needs -Y2(0) ≥ Meio_lin_dest, so that NPDV is at least 0 and
                        ' ydesb(0) exists.
                        NPDV = Int((-Y2(0) - Meio_lin_dest) / Passo_lat)


                        ' ydesb/xdesb hold NPDV + 1 tool levels, with index 0 innermost. NPDV is
                        ' shared and is reused below to size Xdesbtotal.
                        Dim ydesb(NPDV) As Double
                        Dim xdesb(NPDV) As Double
                        Dim sobremetal As Single
                        Dim tol As Single
                        Dim complem As String

                        ' sobremetal is added to the root X of level 0 and to each Y taken from
                        ' the flank. tol is the band, in the same units, within which a flank
                        ' point counts as having reached a level.
                        sobremetal = Invo.SobremetalDc.Text
                        tol = 0.05

                        complem = ""
                        ' Level 0 starts at Meio_lin_dest and at the root radius DI1/2 plus
                        ' sobremetal. Its Y is moved to -Meio_lin_dest after the walk.
                        ydesb(0) = Meio_lin_dest
                        xdesb(0) = DI1 / 2 + sobremetal
                        complem = complem & ydesb(0) & Environment.NewLine
                        ' Each level is Passo_lat beyond the last. With the numbers above the
                        ' levels are 2, 3.5, 5, 6.5, 8 and 9.5 for indexes 0 to 5. Only the Y is
                        ' set here; levels 1 to NPDV get their X when the flank reaches them.
                        For index As Integer = 1 To NPDV

                            ydesb(index) = ydesb(index - 1) + Passo_lat
                            complem = complem & ydesb(index) & Environment.NewLine
                        Next

                        Dim indexx As Single
                        ' indexx points at the level the flank has to reach next. It starts at
                        ' NPDV, the outermost level and the one nearest -Y2(0).
                        indexx = NPDV
                        Dim x1c, y1c, x1d, y1d As Double
                        ' Walks the flank inward one delta per point and computes point deltav1
                        ' the same way as point 0. Each pass records level hits and draws the
                        ' flank segments; once DB1 is reached, it closes the profile at the root
                        ' and leaves the loop.
                        For deltav As Integer = 1 To Numero_de_pontos
                            ' deltav1 is shared, so its last value stays visible outside this
                            ' routine after the loop.
                            deltav1 = deltav
                            ' Example with DE1 = 120 and delta = 0.2: point 10 is at 118. If DB1 =
                            ' 110, point 50 gives 110 and point 51 is clamped.
                            Dexterno(deltav1) = Dexterno(0) - delta * deltav1
                            ' Clamping keeps DB1 / D ≤ 1 so that Math.Acos below stays defined,
                            ' and sets quad so this pass is the last.
                            If Dexterno(deltav1) < DB1 Then
                                Dexterno(deltav1) = DB1
                                quad = 1
                            End If
                            ' Same involute calculation as for point 0, at the new diameter.
                            b = DB1 / Dexterno(deltav1)
                            a = Math.Acos(b)
                            c = Math.Tan(a) - a

                            jc = Math.Atan(Math.Tan(Betarad) * (Dexterno(deltav1) / DP1))
                            inv_jc = Math.Tan(jc) - jc
                            ja = (Math.PI + 4 * X1 * Math.Tan(Alfarad)) / (Z1 * 2) + evoapf - c
                            Y2(deltav1) = Dexterno(deltav1) * (Math.Sin(ja * Math.Cos(jc) ^ 3) / Math.Cos(jc) ^ 2) / 2

                            X2(deltav1) = Dexterno(deltav1) * Math.Cos(ja) / 2
                            x1a0 = X2(deltav1)
                            y1a0 = Y2(deltav1)

                            ' angrot has to be set again on every pass because the 162 branch
                            ' below changes it to 40 before the next iteration.
                            If Invo.RBF162desb.Checked = False Then
                                angrot = -360 / (Z1 * 2)

                            Else : angrot = -360 / (Z1 * 2) - 20

                            End If
                            ' The result replaces the raw point in X2/Y2, so the segment from
                            ' deltav1 - 1 below joins two transformed points.
                            Call Gira_pontos_1()
                            X2(deltav1) = x1af
                            Y2(deltav1) = y1af

                            ' This fires when the flank's |Y2| has come within tol of the current
                            ' level's |ydesb| or gone inside it. Example: level 9.5 and Y2 = -9.47
                            ' give -0.03 < 0.05, so the level is taken. Only the level at indexx
                            ' is checked, so at most one level is filled per profile point.
                            If Math.Abs(Y2(deltav1)) - Math.Abs(ydesb(indexx)) < tol Then
                                ' The level's Y becomes the flank's Y plus sobremetal and its X
                                ' becomes the flank's X, replacing the ladder value set before the
                                ' loop.
                                ydesb(indexx) = Y2(deltav1) + sobremetal
                                xdesb(indexx) = X2(deltav1)
                                complem = complem & "indice = " & indexx & ydesb(indexx) & " , " & xdesb(indexx) & Environment.NewLine

                                ' Without the 162 option, the tool outline at this level is drawn
                                ' as four LINE entities. They form a DferrDc by LferrDc rectangle
                                ' whose corner is the level point. With the option no rectangles
                                ' are drawn.
                                If Invo.RBF162desb.Checked = False Then
                                    'desenhar rasgo em Y
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' primeiro perfil filme e rapido
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x
                                    'converter para string antes de escrever ponto
                                    'substituir a virgula por ponto
                                    Folha1.virg.Text = xdesb(indexx)
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = ydesb(indexx)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    ' Adding a text box value to a Double converts the text to a
                                    ' number, so this is numeric addition of the tool width
                                    ' DferrDc, not string joining.
                                    Folha1.virg.Text = xdesb(indexx) + Invo.DferrDc.Text
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = ydesb(indexx)
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"

                                    ' The text file gets eight lines per edge: start X, start Y,
                                    ' end X, end Y, then the same edge with both Y negated,
                                    ' mirrored across the X axis. These lines are written in the
                                    ' current culture without the period conversion.
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(-ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(-ydesb(indexx))


                                    ' Top edge: from (x, y + LferrDc) to (x + DferrDc, y +
                                    ' LferrDc). The text file again adds its mirror at -(y +
                                    ' LferrDc).
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' 1oponto DIREITA compensação
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x
                                    Folha1.virg.Text = xdesb(indexx)
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = ydesb(indexx) + Invo.LferrDc.Text
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = xdesb(indexx) + Invo.DferrDc.Text
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = ydesb(indexx) + Invo.LferrDc.Text
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"

                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(ydesb(indexx) + Invo.LferrDc.Text)
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(ydesb(indexx) + Invo.LferrDc.Text)

                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(-(ydesb(indexx) + Invo.LferrDc.Text))
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(-(ydesb(indexx) + Invo.LferrDc.Text))

                                    ' Left edge at x: a vertical line from y to y + LferrDc on the
                                    ' rectangle's inner side.
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' 1oponto DIREITA compensação acabamento
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x
                                    Folha1.virg.Text = xdesb(indexx)
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = ydesb(indexx)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = xdesb(indexx)
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = ydesb(indexx) + Invo.LferrDc.Text
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(ydesb(indexx) + Invo.LferrDc.Text)
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(-ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx))
                                    sw.WriteLine(-(ydesb(indexx) + Invo.LferrDc.Text))


                                    ' Right edge at x + DferrDc, from y to y + LferrDc; together
                                    ' with the three edges above it closes the rectangle.
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x
                                    Folha1.virg.Text = xdesb(indexx) + Invo.DferrDc.Text
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = ydesb(indexx)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = xdesb(indexx) + Invo.DferrDc.Text
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = ydesb(indexx) + Invo.LferrDc.Text
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(ydesb(indexx) + Invo.LferrDc.Text)
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(-ydesb(indexx))
                                    sw.WriteLine(xdesb(indexx) + Invo.DferrDc.Text)
                                    sw.WriteLine(-(ydesb(indexx) + Invo.LferrDc.Text))

                                End If

                                ' Moves on to the next inner level. indexx goes down by one per
                                ' hit, from NPDV toward 0.
                                indexx = indexx - 1

                            End If

                            ' Each later point goes into diamtexto as "x,y" with a period decimal.
                            Folha1.virg.Text = X2(deltav1)
                            zzstr = Replace(Folha1.virg.Text, ",", ".")
                            Folha1.virg.Text = Y2(deltav1)
                            yystr = Replace(Folha1.virg.Text, ",", ".")
                            diamtexto = diamtexto & zzstr & "," & yystr & Environment.NewLine


                            ' Draws the flank segment from point deltav1 - 1 to deltav1, then its
                            ' mirror across the X axis, so the drawing builds both flanks of the
                            ' gap step by step.
                            If deltav1 >= 1 Then
                                ' fecha desbaste com segmento de linha entre primeiro e ultimo
                                If Invo.RBF162desb.Checked = False Then
                                    ' Upper flank segment, joining the previous and current
                                    ' transformed points directly.
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' fechar desbaste 1
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("10")   '1st point inicial
                                    'converter para string antes de escrever ponto
                                    'substituir a virgula por ponto
                                    Folha1.virg.Text = X2(deltav1 - 1)
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = Y2(deltav1 - 1)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = X2(deltav1)
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = Y2(deltav1)
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"
                                Else
                                    ' With the 162 option both endpoints are passed through
                                    ' Gira_pontos_1 again with angrot = 40 before the segment is
                                    ' drawn. angrot stays 40 until it is reset at the top of the
                                    ' next pass.
                                    x1a0 = X2(deltav1 - 1)
                                    y1a0 = Y2(deltav1 - 1)

                                    angrot = 40
                                    Call Gira_pontos_1()

                                    x1c = x1af
                                    y1c = y1af
                                    x1a0 = X2(deltav1)
                                    y1a0 = Y2(deltav1)

                                    angrot = 40
                                    Call Gira_pontos_1()
                                    x1d = x1af
                                    y1d = y1af

                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' fechar desbaste 1 no eixo X
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("10")   '1st point inicial
                                    Folha1.virg.Text = x1c
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    Folha1.virg.Text = y1c
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = x1d
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = y1d
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")

                                End If

                                ' Lower flank: the same X values with Y negated, drawn in both
                                ' modes. In 162 mode it uses the points from before the extra
                                ' angrot = 40 step.
                                sw2.WriteLine("0")
                                sw2.WriteLine("LINE")   ' fecha laterais do desbaste inferior
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("76")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("10")   '1st point inicial
                                Folha1.virg.Text = X2(deltav1 - 1)
                                zzstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(zzstr)
                                sw2.WriteLine("20")   '1st point y
                                Folha1.virg.Text = -1.0# * Y2(deltav1 - 1)
                                yystr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(yystr)
                                sw2.WriteLine("11")   '2st point x
                                Folha1.virg.Text = X2(deltav1)
                                aastr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(aastr)  ' de real para string
                                sw2.WriteLine("21")   '2st point y
                                Folha1.virg.Text = -1.0# * Y2(deltav1)
                                bbstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(bbstr)  ' de real para string
                                sw2.WriteLine("31")
                                sw2.WriteLine("0.0")  '3st point z "0"

                            End If


                            'fecha desbaste Y para Z

                            If quad = 1 Then
                                ' Reached only on the pass where D was clamped to DB1. The flank
                                ' is closed with a straight segment down to the root circle.
                                Dim depois As Double
                                ' depois is the polar angle of the last flank point. Math.Atan
                                ' returns an angle between -π/2 and π/2, so the root point lands
                                ' on the same ray only while X2 is positive.
                                depois = Math.Atan(Y2(deltav1) / X2(deltav1))
                                ' The root point at radius DI1/2 on that ray is stored in slot 100
                                ' of X2/Y2, overwriting whatever flank point was there.
                                Y2(Numero_de_pontos) = DI1 / 2 * Math.Sin(depois)
                                X2(Numero_de_pontos) = DI1 / 2 * Math.Cos(depois)
                                ' diamtexto gets the root point with both signs flipped and
                                ' without the comma replacement.
                                Folha1.virg.Text = -1 * X2(Numero_de_pontos)
                                zzstr = Folha1.virg.Text

                                Folha1.virg.Text = -1 * Y2(Numero_de_pontos)
                                yystr = Folha1.virg.Text
                                diamtexto = diamtexto & zzstr & "," & yystr & Environment.NewLine


                                ' The closing segments are drawn only when the clamp happens after
                                ' the first step.
                                If deltav1 > 1 Then
                                    ' fechar desbaste  finalização U e Z
                                    If Invo.RBF162desb.Checked = False Then
                                        ' Upper closing segment, from the last flank point to the
                                        ' root point.
                                        sw2.WriteLine("0")
                                        sw2.WriteLine("LINE")   ' superior 
                                        sw2.WriteLine("5")      'handle field
                                        sw2.WriteLine("76")
                                        sw2.WriteLine("8")      ' layer
                                        sw2.WriteLine("0")
                                        sw2.WriteLine("10")   '1st point x
                                        'converter X2 para string antes de escrever ponto
                                        'substituir a virgula por ponto
                                        Folha1.virg.Text = X2(deltav1)
                                        zzstr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(zzstr)
                                        sw2.WriteLine("20")   '1st point y
                                        'converter Y2 para string antes de escrever ponto
                                        'substituir a virgula por ponto
                                        Folha1.virg.Text = Y2(deltav1)
                                        yystr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(yystr)
                                        sw2.WriteLine("11")   '2st point x
                                        Folha1.virg.Text = X2(Numero_de_pontos)
                                        aastr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(aastr)  ' de real para string
                                        sw2.WriteLine("21")   '2st point y
                                        Folha1.virg.Text = Y2(Numero_de_pontos)
                                        bbstr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(bbstr)  ' de real para string
                                        sw2.WriteLine("31")
                                        sw2.WriteLine("0.0")  '3st point z "0"
                                    Else
                                        ' In 162 mode both root-segment endpoints are passed
                                        ' through Gira_pontos_1 with angrot = 40, matching the
                                        ' upper flank segments drawn in this mode.
                                        x1a0 = X2(Numero_de_pontos)
                                        y1a0 = Y2(Numero_de_pontos)
                                        angrot = 40
                                        Call Gira_pontos_1()
                                        x1d = x1af
                                        y1d = y1af
                                        x1a0 = X2(deltav1)
                                        y1a0 = Y2(deltav1)

                                        angrot = 40
                                        Call Gira_pontos_1()
                                        x1c = x1af
                                        y1c = y1af
                                        sw2.WriteLine("0")
                                        sw2.WriteLine("LINE")   ' superior 
                                        sw2.WriteLine("5")      'handle field
                                        sw2.WriteLine("76")
                                        sw2.WriteLine("8")      ' layer
                                        sw2.WriteLine("0")
                                        sw2.WriteLine("10")   '1st point x
                                        Folha1.virg.Text = x1c
                                        zzstr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(zzstr)
                                        sw2.WriteLine("20")   '1st point y
                                        Folha1.virg.Text = y1c
                                        yystr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(yystr)
                                        sw2.WriteLine("11")   '2st point x
                                        Folha1.virg.Text = x1d
                                        aastr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(aastr)  ' de real para string
                                        sw2.WriteLine("21")   '2st point y
                                        Folha1.virg.Text = y1d
                                        bbstr = Replace(Folha1.virg.Text, ",", ".")
                                        sw2.WriteLine(bbstr)  ' de real para string
                                        sw2.WriteLine("31")
                                        sw2.WriteLine("0.0")  '3st point z "0"

                                    End If

                                    ' Lower closing segment: the same two points with Y negated,
                                    ' drawn in both modes.
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   ' inferior 
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("10")   '1st point x
                                    'converter X2 para string antes de escrever ponto
                                    'substituir a virgula por ponto
                                    Folha1.virg.Text = X2(deltav1)
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y
                                    'converter Y2 para string antes de escrever ponto
                                    'substituir a virgula por ponto
                                    Folha1.virg.Text = -1 * Y2(deltav1)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)
                                    sw2.WriteLine("11")   '2st point x
                                    Folha1.virg.Text = X2(Numero_de_pontos)
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)  ' de real para string
                                    sw2.WriteLine("21")   '2st point y
                                    Folha1.virg.Text = -1 * Y2(Numero_de_pontos)
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")  '3st point z "0"
                                End If

                                ' Leaves the walk at the base circle, so any remaining steps
                                ' toward DI1 are not computed.
                                Exit For
                            End If

                        Next

                        ' Level 0 moves to -Meio_lin_dest. Its rectangle, LferrDc =
                        ' 2·Meio_lin_dest tall, then spans -Meio_lin_dest to +Meio_lin_dest,
                        ' centred on the X axis at the root. Example: LferrDc = 4 gives Y from -2
                        ' to 2.
                        ydesb(0) = -Meio_lin_dest
                        complem = complem & "indice = " & indexx & ydesb(0) & " , " & xdesb(0) & Environment.NewLine


                        ' Draws the root rectangle at level 0 the same way as the flank levels.
                        ' The text file gets no mirrored lines here, since this rectangle already
                        ' straddles the X axis.
                        If Invo.RBF162desb.Checked = False Then
                            sw2.WriteLine("0")
                            sw2.WriteLine("LINE")   ' segmento do fundo do vão 
                            sw2.WriteLine("5")      'handle field
                            sw2.WriteLine("76")
                            sw2.WriteLine("8")      ' layer
                            sw2.WriteLine("0")
                            sw2.WriteLine("62")   'color
                            sw2.WriteLine("2")
                            sw2.WriteLine("10")   '1st point x
                            Folha1.virg.Text = xdesb(0)
                            zzstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(zzstr)
                            sw2.WriteLine("20")   '1st point y
                            Folha1.virg.Text = ydesb(0)
                            yystr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(yystr)
                            sw2.WriteLine("11")   '2st point x
                            Folha1.virg.Text = xdesb(0) + Invo.DferrDc.Text
                            aastr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(aastr)  ' de real para string
                            sw2.WriteLine("21")   '2st point y
                            Folha1.virg.Text = ydesb(0)
                            bbstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(bbstr)  ' de real para string
                            sw2.WriteLine("31")
                            sw2.WriteLine("0.0")  '3st point z "0"

                            sw.WriteLine(xdesb(0))
                            sw.WriteLine(ydesb(0))
                            sw.WriteLine(xdesb(0) + Invo.DferrDc.Text)
                            sw.WriteLine(ydesb(0))

                            ' Top edge of the root rectangle, at ydesb(0) + LferrDc, which equals
                            ' +Meio_lin_dest.
                            sw2.WriteLine("0")
                            sw2.WriteLine("LINE")   ' 1oponto ESQUERDA compensação
                            sw2.WriteLine("5")      'handle field
                            sw2.WriteLine("76")
                            sw2.WriteLine("8")      ' layer
                            sw2.WriteLine("0")
                            sw2.WriteLine("62")   'color
                            sw2.WriteLine("2")
                            sw2.WriteLine("10")   '1st point x
                            Folha1.virg.Text = xdesb(0)
                            zzstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(zzstr)
                            sw2.WriteLine("20")   '1st point y
                            Folha1.virg.Text = ydesb(0) + Invo.LferrDc.Text
                            yystr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(yystr)  ' de real para string
                            sw2.WriteLine("11")   '2st point x
                            Folha1.virg.Text = xdesb(0) + Invo.DferrDc.Text
                            aastr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(aastr)
                            sw2.WriteLine("21")   '2st point y
                            Folha1.virg.Text = ydesb(0) + Invo.LferrDc.Text
                            bbstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(bbstr)  ' de real para string
                            sw2.WriteLine("31")
                            sw2.WriteLine("0.0")  '3st point z "0"

                            sw.WriteLine(xdesb(0))
                            sw.WriteLine(ydesb(0) + Invo.LferrDc.Text)
                            sw.WriteLine(xdesb(0) + Invo.DferrDc.Text)
                            sw.WriteLine(ydesb(0) + Invo.LferrDc.Text)

                            ' Inner edge at xdesb(0), the root radius plus sobremetal.
                            sw2.WriteLine("0")
                            sw2.WriteLine("LINE")   ' 1oponto ESQUERDA  compensação acabamento
                            sw2.WriteLine("5")      'handle field
                            sw2.WriteLine("76")
                            sw2.WriteLine("8")      ' layer
                            sw2.WriteLine("0")
                            sw2.WriteLine("62")   'color
                            sw2.WriteLine("2")
                            sw2.WriteLine("10")   '1st point x
                            Folha1.virg.Text = xdesb(0)
                            zzstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(zzstr)
                            sw2.WriteLine("20")   '1st point y
                            Folha1.virg.Text = ydesb(0)
                            yystr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(yystr)  ' de real para string
                            sw2.WriteLine("11")   '2st point x
                            Folha1.virg.Text = xdesb(0)
                            aastr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(aastr)
                            sw2.WriteLine("21")   '2st point y
                            Folha1.virg.Text = ydesb(0) + Invo.LferrDc.Text
                            bbstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(bbstr)  ' de real para string
                            sw2.WriteLine("31")
                            sw2.WriteLine("0.0")  '3st point z "0"

                            sw.WriteLine(xdesb(0))
                            sw.WriteLine(ydesb(0))
                            sw.WriteLine(xdesb(0))
                            sw.WriteLine(ydesb(0) + Invo.LferrDc.Text)

                            ' Outer edge at xdesb(0) + DferrDc, which completes the rectangle.
                            sw2.WriteLine("0")
                            sw2.WriteLine("LINE")
                            sw2.WriteLine("5")      'handle field
                            sw2.WriteLine("76")
                            sw2.WriteLine("8")      ' layer
                            sw2.WriteLine("0")
                            sw2.WriteLine("62")   'color
                            sw2.WriteLine("2")
                            sw2.WriteLine("10")   '1st point x

                            Folha1.virg.Text = xdesb(0) + Invo.DferrDc.Text
                            zzstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(zzstr)
                            sw2.WriteLine("20")   '1st point y
                            Folha1.virg.Text = ydesb(0)
                            yystr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(yystr)
                            sw2.WriteLine("11")
                            Folha1.virg.Text = xdesb(0) + Invo.DferrDc.Text
                            aastr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(aastr)
                            sw2.WriteLine("21")
                            Folha1.virg.Text = ydesb(0) + Invo.LferrDc.Text
                            bbstr = Replace(Folha1.virg.Text, ",", ".")
                            sw2.WriteLine(bbstr)
                            sw2.WriteLine("31")
                            sw2.WriteLine("0.0")

                            sw.WriteLine(xdesb(0) + Invo.DferrDc.Text)
                            sw.WriteLine(ydesb(0))
                            sw.WriteLine(xdesb(0) + Invo.DferrDc.Text)
                            sw.WriteLine(ydesb(0) + Invo.LferrDc.Text)


                        End If

                        ' The point list goes to the clipboard here, but the program text replaces
                        ' it near the end.
                        Clipboard.SetText(diamtexto)

                        ' The log form shows the point list until it is overwritten by the program
                        ' text.
                        LOGform.Lista_de_pontos.Text = diamtexto


                        'desenhar círculos e textos
                        sw2.WriteLine("0")
                        ' CIRCLE entities also carry the owner (330) and subclass (100) markers.
                        ' Both circles are centred on the origin.
                        sw2.WriteLine("CIRCLE")   'circulo externo da roda 1
                        sw2.WriteLine("5")      'handle field
                        sw2.WriteLine("76")
                        sw2.WriteLine("330")      'handle field
                        sw2.WriteLine("1F")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbEntity")
                        sw2.WriteLine("8")      ' layer
                        sw2.WriteLine("0")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbCircle")
                        sw2.WriteLine("10")   'centro x
                        sw2.WriteLine("0.0")  'centro  x value
                        sw2.WriteLine("20")   'centro y
                        sw2.WriteLine("0.0")  'centro y value
                        sw2.WriteLine("30")   'centro z
                        sw2.WriteLine("0.0")  'centro z value
                        sw2.WriteLine("40")   'raio
                        ' The radius is half the diameter: DE1 for this outer circle and DI1 for
                        ' the inner one below.
                        Folha1.virg.Text = DE1 / 2
                        bbstr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(bbstr)  ' raio value

                        sw2.WriteLine("0")
                        sw2.WriteLine("CIRCLE")   'circulo interno da roda 1
                        sw2.WriteLine("5")      'handle field
                        sw2.WriteLine("76")
                        sw2.WriteLine("330")      'handle field
                        sw2.WriteLine("1F")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbEntity")
                        sw2.WriteLine("8")      ' layer
                        sw2.WriteLine("0")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbCircle")
                        sw2.WriteLine("10")   'centro x
                        sw2.WriteLine("0.0")  'centro  x value
                        sw2.WriteLine("20")   'centro y
                        sw2.WriteLine("0.0")  'centro y value
                        sw2.WriteLine("30")   'centro z
                        sw2.WriteLine("0.0")  'centro z value
                        sw2.WriteLine("40")   'raio
                        Folha1.virg.Text = DI1 / 2
                        bbstr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(bbstr)  ' raio value
                        ' X0/Y0 and X02/Y02 are points on the root circle of radius DI1/2, each
                        ' joined to the origin by a radial line.
                        Dim cosx, X0, Y0 As Double
                        Dim cosx1, X02, Y02 As Double
                        If Invo.RBF162desb.Checked = False Then
                            ' This is half a tooth pitch converted to radians. With the 162 option
                            ' 20° is added, and the second line sits at 20° minus half a pitch.
                            ' Example: Z1 = 20 gives lines at +9° and -9°, or at 29° and 11° with
                            ' the option.
                            cosx = 360 / (Z1 * 2) * Math.PI / 180
                        Else : cosx = (360 / (Z1 * 2) + 20) * Math.PI / 180
                            cosx1 = (20 - 360 / (Z1 * 2)) * Math.PI / 180
                            Y02 = DI1 / 2 * Math.Sin(cosx1)
                            X02 = DI1 / 2 * Math.Cos(cosx1)
                        End If

                        ' Point on the DI1 circle at angle cosx.
                        Y0 = DI1 / 2 * Math.Sin(cosx)
                        X0 = DI1 / 2 * Math.Cos(cosx)
                        ' Radial line from (X0, Y0) to the origin.
                        sw2.WriteLine("0")
                        sw2.WriteLine("LINE")   ' segmento da roda 1 no eixo X
                        sw2.WriteLine("5")      'handle field
                        sw2.WriteLine("76")
                        sw2.WriteLine("8")      ' layer
                        sw2.WriteLine("0")
                        sw2.WriteLine("10")   '1st point x inicial
                        Folha1.virg.Text = X0
                        zzstr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(zzstr)
                        sw2.WriteLine("20")   '1st point y
                        Folha1.virg.Text = Y0
                        yystr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(yystr)  ' de real para string
                        sw2.WriteLine("11")   '2st point x
                        sw2.WriteLine("0.0")
                        sw2.WriteLine("21")   '2st point y
                        sw2.WriteLine("0.0")
                        sw2.WriteLine("31")
                        sw2.WriteLine("0.0")
                        ' The second radial line uses the first point mirrored across the X axis,
                        ' or, with the 162 option, the point at 20° minus half a pitch.
                        If Invo.RBF162desb.Checked = False Then
                            Y0 = -1 * Y0
                        Else
                            Y0 = Y02
                            X0 = X02
                        End If

                        sw2.WriteLine("0")
                        sw2.WriteLine("LINE")   ' segmento da roda 1 no eixo X inferior
                        sw2.WriteLine("5")      'handle field
                        sw2.WriteLine("76")
                        sw2.WriteLine("8")      ' layer
                        sw2.WriteLine("0")
                        sw2.WriteLine("10")   '1st point x inicial
                        Folha1.virg.Text = X0
                        zzstr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(zzstr)
                        sw2.WriteLine("20")   '1st point y
                        Folha1.virg.Text = Y0
                        yystr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(yystr)  ' de real para string
                        sw2.WriteLine("11")   '2st point x
                        sw2.WriteLine("0.0")
                        sw2.WriteLine("21")   '2st point y
                        sw2.WriteLine("0.0")
                        sw2.WriteLine("31")
                        sw2.WriteLine("0.0")

                        'título

                        sw2.WriteLine("0")
                        ' Title text of height 10, placed on the Y axis 50 units below the outer
                        ' circle.
                        sw2.WriteLine("TEXT")
                        sw2.WriteLine("5")      'handle field
                        sw2.WriteLine("77")
                        sw2.WriteLine("330")      'handle field
                        sw2.WriteLine("1F")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbEntity")
                        sw2.WriteLine("8")      ' layer
                        sw2.WriteLine("0")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbText")
                        sw2.WriteLine("10")   'text x
                        sw2.WriteLine("0.0")  'text  x value
                        sw2.WriteLine("20")   'text y
                        ' Example: DE1 = 120 puts the title at Y = -110.
                        Folha1.virg.Text = -1 * (DE1 / 2) - 50
                        bbstr = Replace(Folha1.virg.Text, ",", ".")
                        sw2.WriteLine(bbstr)  ' texto y value
                        sw2.WriteLine("30")   'text z
                        sw2.WriteLine("0.0")  'texto z value
                        sw2.WriteLine("40")   'tamanho do texto
                        sw2.WriteLine("10.0")  'tamanho do texto value
                        sw2.WriteLine("1")      ' texto
                        sw2.WriteLine("Desbaste do dente")
                        sw2.WriteLine("100")
                        sw2.WriteLine("AcDbText")


                        ' Writes the point list to the log form again once the drawing is done.
                        LOGform.Lista_de_pontos.Text = diamtexto

                        ' diamtextovaoglobal keeps a shared copy of the point list. progrvao is
                        ' emptied here and later shown and copied as the program text.
                        diamtextovaoglobal = diamtexto
                        progrvao = ""
                        ' traçar pontos ISO

                        NPDVtotal = NPDV * 2

                        ' The arrays are sized at twice NPDVtotal; the two loops below fill
                        ' indexes 0 to NPDVtotal.
                        ReDim Ydesbtotal(NPDVtotal * 2)
                        ReDim Xdesbtotal(NPDVtotal * 2)

                        ' Indexes 0 to NPDV take the levels unchanged, with level 0 now at
                        ' -Meio_lin_dest.
                        For index As Single = 0 To NPDV
                            Xdesbtotal(index) = xdesb(index)
                            Ydesbtotal(index) = ydesb(index)
                        Next

                        ' Indexes NPDV+1 to 2·NPDV mirror levels 1 to NPDV. X stays the same and Y
                        ' becomes -(y + 2·Meio_lin_dest), the mirror of that rectangle's top edge.
                        ' Example: Meio_lin_dest = 2 and level y = 3.5 give -7.5.
                        For index2 As Single = NPDV + 1 To NPDVtotal
                            Xdesbtotal(index2) = xdesb(index2 - NPDV)
                            Ydesbtotal(index2) = -(ydesb(index2 - NPDV) + Meio_lin_dest + Meio_lin_dest)
                        Next


                        ' cxx/cyy are scratch buffers for the reordering below; cstr is only
                        ' cleared.
                        Dim cxx(NPDVtotal) As Double
                        Dim cyy(NPDVtotal) As Double
                        Dim [cstr] As String = ""
                        ' criar pontos para ISO

                        If Invo.OPD2.Checked = True Then
                            ' With OPD2 the order is rebuilt: the mirrored levels come first, from
                            ' index 2·NPDV down to NPDV+1, followed by levels 0 to NPDV. Example
                            ' with NPDV = 2: the new order is old indexes 4, 3, 0, 1, 2.
                            For ponto As Single = NPDVtotal To NPDV + 1 Step -1
                                cxx(NPDVtotal - ponto) = Xdesbtotal(ponto)
                                cyy(NPDVtotal - ponto) = Ydesbtotal(ponto)
                            Next
                            For ponto As Single = 0 To NPDV
                                cxx(ponto + NPDV) = Xdesbtotal(ponto)
                                cyy(ponto + NPDV) = Ydesbtotal(ponto)
                            Next
                            [cstr] = ""


                            ' Copies the reordered list back, so Xdesbtotal/Ydesbtotal hold the
                            ' OPD2 order from index 0.
                            For ponto As Single = 0 To NPDVtotal
                                Xdesbtotal(ponto) = cxx(ponto)
                                Ydesbtotal(ponto) = cyy(ponto)
                            Next

                        End If
                        ' With OPD3 the list shrinks to one point: X is half of DUDesbIncl1c and Y
                        ' is -Meio_lin_dest. NPDVtotal = 0 marks index 0 as the last.
                        If Invo.OPD3.Checked = True Then
                            transp8 = Invo.DUDesbIncl1c.Text
                            transp8 = transp8 / 2
                            NPDVtotal = 0
                            Ydesbtotal(0) = -Meio_lin_dest
                            Xdesbtotal(0) = transp8
                        End If
                        ' Tool and process values are stored in shared variables before the
                        ' machine routine is called below.
                        Compr_roda = Invo.Compr_rodac.Text
                        Dferr = Invo.DferrDc.Text
                        Rcferr = Invo.RcferrDc.Text
                        ' DLRF is half of Dferr.
                        DLRF = Dferr / 2
                        passo_usi = Invo.Passo_usic.Text
                        Sobre_corte = Invo.Sobre_cortec.Text
                        Distseg = Invo.Distsegc.Text
                        Zini_ABS = Invo.Zinic.Text
                        ' Zini starts one passo_usi before Zini_ABS, and Zini_rasgo lies
                        ' Sobre_corte beyond it. Example: Zini_ABS = 0, passo_usi = 2 and
                        ' Sobre_corte = 1 give Zini = -2 and Zini_rasgo = 1.
                        Zini = Zini_ABS - passo_usi
                        Zini_rasgo = Zini_ABS + Sobre_corte

                        'calcular se há necessidade de rasgar prof162 e quando
                        Dim NRAZ As Integer
                        Dim prof162 As Double
                        Dim DIAM(200) As Double
                        ' With the 162 option the level list is replaced by tool points for the
                        ' 162 passes, and the tool shape is drawn at each one.
                        If Invo.RBF162desb.Checked = True Then
                            ' Comparing the text with 0 converts it to a number. A positive depth
                            ' gives stepped passes; otherwise there is a single pass at DUI.
                            If Invo.Prof162c.Text > 0 Then
                                prof162 = Invo.Prof162c.Text
                                ' Assigning to an Integer rounds to the nearest whole number, with
                                ' ties going to even. Example: DE1 = 120, DUI = 96 and prof162 = 3
                                ' give 4. When the clamp to DUI is hit, the loop below resets NRAZ
                                ' to the count of passes actually filled. DIAM has room for
                                ' indexes 0 to 200.
                                NRAZ = ((DE1 - DUI) / 2) / prof162
                                For indd As Integer = 0 To NRAZ
                                    ' Each pass goes 2 * prof162 deeper in diameter. Example: 114,
                                    ' 108, 102, then 96, which is clamped to DUI and ends the
                                    ' loop. NRAZ then counts the passes down to DUI, which the
                                    ' drawing loop below uses as indexes 0 to NRAZ - 1.
                                    DIAM(indd) = DE1 - (indd + 1) * (2 * prof162)
                                    If DIAM(indd) <= DUI Then
                                        DIAM(indd) = DUI
                                        NRAZ = indd + 1
                                        Exit For
                                    End If
                                Next
                            End If
                            ' Re-tests the same depth condition to choose between the stepped
                            ' passes and the single pass.
                            If Invo.Prof162c.Text > 0 Then

                                ' One tool point and one tool outline per pass diameter, DIAM(0)
                                ' to DIAM(NRAZ-1).
                                For index2 As Integer = 0 To NRAZ - 1

                                    ' The point sits at radius DIAM/2 on the ray at angle Alfarad
                                    ' and is then shifted by the fixed x162delta and y162delta.
                                    y162centro = Math.Sin(Alfarad) * (DIAM(index2) / 2)
                                    x162centro = Math.Cos(Alfarad) * (DIAM(index2) / 2)
                                    x162delta = 0.3087
                                    y162delta = 1.242
                                    y162ponta = y162centro - y162delta
                                    x162ponta = x162centro - x162delta

                                    ' NPDVtotal tracks the last filled index and ends at NRAZ - 1.
                                    ' The level list from the flank is overwritten from index 0.
                                    NPDVtotal = NRAZ - 1
                                    Ydesbtotal(index2) = y162ponta
                                    Xdesbtotal(index2) = x162ponta

                                    ' The outline dimensions come from one of two fixed tables
                                    ' picked by the D162Dc selection. Any other index leaves the
                                    ' fator values from an earlier run.
                                    If Invo.D162Dc.SelectedIndex = 0 Then
                                        fator1 = 45
                                        fator2 = 43.6862
                                        fator3 = 0.8 ' igual ao raio da arrendondamento inferior do 162D
                                        fator4 = 44.9589
                                        fator5 = 1.9577
                                        fator6 = 44.438
                                        fator7 = 0.5264
                                        fator8 = 44.2072
                                        fator9 = 2.2313
                                        fator10 = 44.7214
                                        fator11 = 2.8441
                                        fator12 = 37.1615
                                        fator13 = 9.1877
                                    End If
                                    If Invo.D162Dc.SelectedIndex = 1 Then
                                        fator1 = 60
                                        fator2 = 58.0294
                                        fator3 = 1.2 ' igual ao raio da arrendondamento inferior do 162D
                                        fator4 = 59.9382
                                        fator5 = 2.9365
                                        fator6 = 59.157
                                        fator7 = 0.7896
                                        fator8 = 58.8108
                                        fator9 = 3.3469
                                        fator10 = 59.5821
                                        fator11 = 4.1662
                                        fator12 = 48.2422
                                        fator13 = 13.7815
                                    End If
                                    '  Desenhar linhas da ferramenta 162
                                    '''''''''''''''''   linha superior do primeiro dente #1 lado direito

                                    sw2.WriteLine("0")
                                    ' First outline line, horizontal at the tool point's Y, from X
                                    ' + fator1 back to X + fator1 - fator2.
                                    sw2.WriteLine("LINE")   'superior do primeiro dente #1
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point xinicial
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point yinicial
                                    Folha1.virg.Text = Ydesbtotal(index2)
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)  ' de real para string
                                    sw2.WriteLine("11")   '2st point x final
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1 - fator2
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)
                                    sw2.WriteLine("21")   '2st point y final
                                    Folha1.virg.Text = Ydesbtotal(index2)
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")

                                    sw2.WriteLine("0")
                                    ' ARC entity with centre (X + fator1 - fator2, Y + fator3) and
                                    ' radius fator3, running from 200° to 270° counterclockwise.
                                    ' At 270° the arc ends at (X + fator1 - fator2, Y), the end of
                                    ' the line above, so the outline stays connected.
                                    sw2.WriteLine("ARC")   ' arco superior do primeiro dente #1
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("77D")
                                    sw2.WriteLine("330")
                                    sw2.WriteLine("402")
                                    sw2.WriteLine("100")
                                    sw2.WriteLine("AcDbEntity")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("100")
                                    sw2.WriteLine("AcDbCircle")
                                    sw2.WriteLine("10")   'centro x
                                    sw2.WriteLine(Replace(CStr(Xdesbtotal(index2) + fator1 - fator2), ",", "."))   'centro  x value
                                    sw2.WriteLine("20")   'centro y
                                    sw2.WriteLine(Replace(CStr(Ydesbtotal(index2) + fator3), ",", "."))  'centro y value
                                    sw2.WriteLine("30")   'centro z
                                    sw2.WriteLine("0.0")  'centro z value
                                    sw2.WriteLine("40")   'radio
                                    sw2.WriteLine(Replace(CStr(fator3), ",", "."))  ' radio value
                                    sw2.WriteLine("100")
                                    sw2.WriteLine("AcDbArc")
                                    sw2.WriteLine("50")      ' angulo inicial
                                    sw2.WriteLine("200.0")
                                    sw2.WriteLine("51")      'angulo final
                                    sw2.WriteLine("270.0")


                                    ''''''''''''''''''''''   sub-linha lado direito primeiro dente

                                    sw2.WriteLine("0")
                                    sw2.WriteLine("LINE")   'de baixo do arco superior do primeiro dente
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x inicial
                                    ' Second line, from (X + fator1 - fator4, Y + fator5) to (X +
                                    ' fator1 - fator6, Y + fator7). With the first table the end
                                    ' is (X + 0.562, Y + 0.5264), which is the 200° point of the
                                    ' arc above.
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1 - fator4
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y inicial
                                    Folha1.virg.Text = Ydesbtotal(index2) + fator5
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)  ' de real para string
                                    sw2.WriteLine("11")   '2st point x final
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1 - fator6
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)
                                    sw2.WriteLine("21")   '2st point y final
                                    Folha1.virg.Text = Ydesbtotal(index2) + fator7
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")
                                    sw2.WriteLine("0")
                                    ' Second arc, again of radius fator3, with centre (X + fator1
                                    ' - fator8, Y + fator9), running from 130° to 200°. With the
                                    ' first table its 200° point is (X + 0.041, Y + 1.9577), the
                                    ' start of the line above. Its 130° point (X + 0.279, Y +
                                    ' 2.844) is where the next line starts.
                                    sw2.WriteLine("ARC")
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("77D")
                                    sw2.WriteLine("330")
                                    sw2.WriteLine("402")
                                    sw2.WriteLine("100")   ' arco inferior de baixo do arco superior do primeiro dente
                                    sw2.WriteLine("AcDbEntity")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("100")
                                    sw2.WriteLine("AcDbCircle")
                                    sw2.WriteLine("10")   'centro x
                                    sw2.WriteLine(Replace(CStr(Xdesbtotal(index2) + fator1 - fator8), ",", "."))   'centro  x value
                                    sw2.WriteLine("20")   'centro y
                                    sw2.WriteLine(Replace(CStr(Ydesbtotal(index2) + fator9), ",", "."))  'centro y value
                                    sw2.WriteLine("30")   'centro z
                                    sw2.WriteLine("0.0")  'centro z value
                                    sw2.WriteLine("40")   'radio
                                    sw2.WriteLine(Replace(CStr(fator3), ",", "."))  ' radio value
                                    sw2.WriteLine("100")
                                    sw2.WriteLine("AcDbArc")
                                    sw2.WriteLine("50")      ' angulo inicial
                                    sw2.WriteLine("130.0")
                                    sw2.WriteLine("51")      'angulo final
                                    sw2.WriteLine("200.0")


                                    ''''''''' linha superior do primeiro dente #3 lado esquerdo

                                    sw2.WriteLine("0")
                                    ' Last outline line, from (X + fator1 - fator10, Y + fator11)
                                    ' to (X + fator1 - fator12, Y + fator13); no closing entity
                                    ' follows.
                                    sw2.WriteLine("LINE")   'superior do primeiro dente #3
                                    sw2.WriteLine("5")      'handle field
                                    sw2.WriteLine("76")
                                    sw2.WriteLine("8")      ' layer
                                    sw2.WriteLine("0")
                                    sw2.WriteLine("62")   'color
                                    sw2.WriteLine("2")
                                    sw2.WriteLine("10")   '1st point x inicial
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1 - fator10
                                    zzstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(zzstr)
                                    sw2.WriteLine("20")   '1st point y inicial
                                    Folha1.virg.Text = Ydesbtotal(index2) + fator11
                                    yystr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(yystr)  ' de real para string
                                    sw2.WriteLine("11")   '2st point x final
                                    Folha1.virg.Text = Xdesbtotal(index2) + fator1 - fator12
                                    aastr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(aastr)
                                    sw2.WriteLine("21")   '2st point y final
                                    Folha1.virg.Text = Ydesbtotal(index2) + fator13
                                    bbstr = Replace(Folha1.virg.Text, ",", ".")
                                    sw2.WriteLine(bbstr)  ' de real para string
                                    sw2.WriteLine("31")
                                    sw2.WriteLine("0.0")

                                Next

                            Else

                                ' Single pass: DI1 + Difint equals DUI, so the point is at radius
                                ' DUI/2 on the Alfarad ray, shifted by the same fixed offsets.
                                y162centro = Math.Sin(Alfarad) * ((DI1 + Difint) / 2)
                                x162centro = Math.Cos(Alfarad) * ((DI1 + Difint) / 2)
                                x162delta = 0.3087
                                y162delta = 1.242
                                y162ponta = y162centro - y162delta
                                x162ponta = x162centro - x162delta

                                ' Only index 0 is used, so NPDVtotal = 0.
                                NPDVtotal = 0
                                Ydesbtotal(0) = y162ponta
                                Xdesbtotal(0) = x162ponta

                                ' The same two tables and outline as in the stepped passes, drawn
                                ' once at index 0.
                                If Invo.D162Dc.SelectedIndex = 0 Then
                                    fator1 = 45
                                    fator2 = 43.6862
                                    fator3 = 0.8 ' igual ao raio da arrendondamento inferior do 162D
                                    fator4 = 44.9589
                                    fator5 = 1.9577
                                    fator6 = 44.438
                                    fator7 = 0.5264
                                    fator8 = 44.2072
                                    fator9 = 2.2313
                                    fator10 = 44.7214
                                    fator11 = 2.8441
                                    fator12 = 37.1615
                                    fator13 = 9.1877
                                End If
                                If Invo.D162Dc.SelectedIndex = 1 Then
                                    fator1 = 60
                                    fator2 = 58.0294
                                    fator3 = 1.2 ' igual ao raio da arrendondamento inferior do 162D
                                    fator4 = 59.9382
                                    fator5 = 2.9365
                                    fator6 = 59.157
                                    fator7 = 0.7896
                                    fator8 = 58.8108
                                    fator9 = 3.3469
                                    fator10 = 59.5821
                                    fator11 = 4.1662
                                    fator12 = 48.2422
                                    fator13 = 13.7815
                                End If
                                '  Desenhar linhas da ferramenta 162
                                '''''''''''''''''   linha superior do primeiro dente #1 lado direito

                                sw2.WriteLine("0")
                                ' Same outline sequence as above (line, arc 200°-270°, line, arc
                                ' 130°-200°, line), all offset from index 0.
                                sw2.WriteLine("LINE")   'superior do primeiro dente #1
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("76")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("62")   'color
                                sw2.WriteLine("2")
                                sw2.WriteLine("10")   '1st point xinicial
                                Folha1.virg.Text = Xdesbtotal(0) + fator1
                                zzstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(zzstr)
                                sw2.WriteLine("20")   '1st point yinicial
                                Folha1.virg.Text = Ydesbtotal(0)
                                yystr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(yystr)  ' de real para string
                                sw2.WriteLine("11")   '2st point x final
                                Folha1.virg.Text = Xdesbtotal(0) + fator1 - fator2
                                aastr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(aastr)
                                sw2.WriteLine("21")   '2st point y final
                                Folha1.virg.Text = Ydesbtotal(0)
                                bbstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(bbstr)  ' de real para string
                                sw2.WriteLine("31")
                                sw2.WriteLine("0.0")

                                sw2.WriteLine("0")
                                sw2.WriteLine("ARC")   ' arco superior do primeiro dente #1
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("77D")
                                sw2.WriteLine("330")
                                sw2.WriteLine("402")
                                sw2.WriteLine("100")
                                sw2.WriteLine("AcDbEntity")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("100")
                                sw2.WriteLine("AcDbCircle")
                                sw2.WriteLine("10")   'centro x
                                sw2.WriteLine(Replace(CStr(Xdesbtotal(0) + fator1 - fator2), ",", "."))   'centro  x value
                                sw2.WriteLine("20")   'centro y
                                sw2.WriteLine(Replace(CStr(Ydesbtotal(0) + fator3), ",", "."))  'centro y value
                                sw2.WriteLine("30")   'centro z
                                sw2.WriteLine("0.0")  'centro z value
                                sw2.WriteLine("40")   'radio
                                sw2.WriteLine(Replace(CStr(fator3), ",", "."))  ' radio value
                                sw2.WriteLine("100")
                                sw2.WriteLine("AcDbArc")
                                sw2.WriteLine("50")      ' angulo inicial
                                sw2.WriteLine("200.0")
                                sw2.WriteLine("51")      'angulo final
                                sw2.WriteLine("270.0")


                                ''''''''''''''''''''''   sub-linha lado direito primeiro dente

                                sw2.WriteLine("0")
                                sw2.WriteLine("LINE")   'de baixo do arco superior do primeiro dente
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("76")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("62")   'color
                                sw2.WriteLine("2")
                                sw2.WriteLine("10")   '1st point x inicial
                                Folha1.virg.Text = Xdesbtotal(0) + fator1 - fator4
                                zzstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(zzstr)
                                sw2.WriteLine("20")   '1st point y inicial
                                Folha1.virg.Text = Ydesbtotal(0) + fator5
                                yystr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(yystr)  ' de real para string
                                sw2.WriteLine("11")   '2st point x final
                                Folha1.virg.Text = Xdesbtotal(0) + fator1 - fator6
                                aastr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(aastr)
                                sw2.WriteLine("21")   '2st point y final
                                Folha1.virg.Text = Ydesbtotal(0) + fator7
                                bbstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(bbstr)  ' de real para string
                                sw2.WriteLine("31")
                                sw2.WriteLine("0.0")
                                sw2.WriteLine("0")
                                sw2.WriteLine("ARC")
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("77D")
                                sw2.WriteLine("330")
                                sw2.WriteLine("402")
                                sw2.WriteLine("100")   ' arco inferior de baixo do arco superior do primeiro dente
                                sw2.WriteLine("AcDbEntity")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("100")
                                sw2.WriteLine("AcDbCircle")
                                sw2.WriteLine("10")   'centro x
                                sw2.WriteLine(Replace(CStr(Xdesbtotal(0) + fator1 - fator8), ",", "."))   'centro  x value
                                sw2.WriteLine("20")   'centro y
                                sw2.WriteLine(Replace(CStr(Ydesbtotal(0) + fator9), ",", "."))  'centro y value
                                sw2.WriteLine("30")   'centro z
                                sw2.WriteLine("0.0")  'centro z value
                                sw2.WriteLine("40")   'radio
                                sw2.WriteLine(Replace(CStr(fator3), ",", "."))  ' radio value
                                sw2.WriteLine("100")
                                sw2.WriteLine("AcDbArc")
                                sw2.WriteLine("50")      ' angulo inicial
                                sw2.WriteLine("130.0")
                                sw2.WriteLine("51")      'angulo final
                                sw2.WriteLine("200.0")


                                ''''''''' linha superior do primeiro dente #3 lado esquerdo

                                sw2.WriteLine("0")
                                sw2.WriteLine("LINE")   'superior do primeiro dente #3
                                sw2.WriteLine("5")      'handle field
                                sw2.WriteLine("76")
                                sw2.WriteLine("8")      ' layer
                                sw2.WriteLine("0")
                                sw2.WriteLine("62")   'color
                                sw2.WriteLine("2")
                                sw2.WriteLine("10")   '1st point x inicial
                                Folha1.virg.Text = Xdesbtotal(0) + fator1 - fator10
                                zzstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(zzstr)
                                sw2.WriteLine("20")   '1st point y inicial
                                Folha1.virg.Text = Ydesbtotal(0) + fator11
                                yystr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(yystr)  ' de real para string
                                sw2.WriteLine("11")   '2st point x final
                                Folha1.virg.Text = Xdesbtotal(0) + fator1 - fator12
                                aastr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(aastr)
                                sw2.WriteLine("21")   '2st point y final
                                Folha1.virg.Text = Ydesbtotal(0) + fator13
                                bbstr = Replace(Folha1.virg.Text, ",", ".")
                                sw2.WriteLine(bbstr)  ' de real para string
                                sw2.WriteLine("31")
                                sw2.WriteLine("0.0")

                            End If


                        End If

                        ' MAQCOM 5 and 6 use the same routine. MAQCOM 1 never gets here, and
                        ' MAQCOM 3 and 4, warned at the start, get the placeholder text.
                        If MAQCOM = 3 Or MAQCOM = 4 Then progrvao = "máquina não definida"
                        ' For MAQCOM 2 and 5 to 8, exactly one call below runs, after all the
                        ' shared levels and tool values above have been set.
                        If MAQCOM = 2 Then
                            Call MazakIntegrex_desbaste_1()

                        End If
                        If MAQCOM = 5 Then

                            Call MazakVariaxis_desb_1()

                        End If
                        If MAQCOM = 6 Then

                            Call MazakVariaxis_desb_1()

                        End If
                        If MAQCOM = 7 Then

                            Call MazakIntegrexi300Desb_1()

                        End If
                        If MAQCOM = 8 Then

                            Call OkumaMultusU3000_desb_r1()

                        End If
                        ' Any value outside 1 to 8 gets a warning and the placeholder text.
                        If MAQCOM <= 0 Or MAQCOM >= 9 Then

                            MsgBox("Por favor defina a máquina CNC")
                            progrvao = "máquina não definida"
                        End If
                        ' The log form and clipboard now switch from the point list to the program
                        ' text.
                        LOGform.Text = "Programa de desbaste"
                        ' Clipboard.SetText throws on an empty string, so progrvao needs content
                        ' at this point. The placeholder covers machines 3 and 4 and out-of-range
                        ' values.
                        Clipboard.SetText(progrvao)

                        LOGform.Lista_de_pontos.Text = progrvao

                        quad = 0
                        ' Closes the ENTITIES section and the file; entities written after this
                        ' point would fall outside the section.
                        sw2.WriteLine("0")
                        sw2.WriteLine("ENDSEC")
                        sw2.WriteLine("0")
                        sw2.WriteLine("EOF")
                        sw2.Flush()
                    End Using
                Catch exx As System.IO.IOException
                    ' Shown for any IOException from the DXF part. The coordinate text file is
                    ' still flushed and closed afterward.
                    MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF usando o botão Criar pontos e desenho.")
                End Try

                ' Flushes before the Using block disposes the writer.
                sw.Flush()
            End Using
        End If

        ' Shown after every path that does not throw, including MAQCOM = 1 and the caught DXF
        ' error.
        MsgBox("Programa criado")


    End Sub
End Module
