''' <summary>
''' Recomputes the geometry of a gear pair, or of wheel 1 alone when Z2 is 0, from the numbers typed
''' on Folha1 and from module-level values such as Z1, Z2, Alfa, Beta, X1, X2 and casa, which this
''' routine reads but does not assign. It parses the text fields into shared variables, then derives
''' pitch, shifted, tip, root and base diameters, pressure angles, thicknesses and a corrected
''' centre distance, and writes each result back to the form as it goes. It passes a value to
''' NewtonRaphson_1 through ENVSM and reads the answer back from CENCSM, so that call must sit
''' between those two steps. It then samples each tooth flank from the tip diameter inward and
''' writes the flanks, circles, radial lines and a note as DXF entities, with wheel 2 offset by the
''' corrected centre distance. The same points go as text to the clipboard, LOGform and
''' diamtextoglobal, and the button states on Folha1 are switched at the end.
''' </summary>
Module recalcula_apos_abre

    Public Sub recalc_apos_abre()
        Dim s As Integer = Math.Sign(InStr(Format(0.1, "0.0"), ","))
        ' Val only accepts a period as the decimal mark, whatever the regional settings, so a
        ' comma typed on the form is turned into a period first. Empty or non-numeric text gives
        ' 0.
        Mn = Val(Replace(Folha1.MNc.Text, ",", ".")) 'Mn = módulo normal
        AD1 = Val(Replace(Folha1.AD1c.Text, ",", ".")) 'Coef. altura da cabeça do dente roda 1
        AD2 = Val(Replace(Folha1.AD2c.Text, ",", ".")) 'Coef. altura da cabeça do dente roda 2
        FPD = Val(Replace(Folha1.FPDc.Text, ",", ".")) 'Folga primitiva pela normal 1
        FPD2 = Val(Replace(Folha1.FPD2c.Text, ",", ".")) 'Folga primitiva pela normal 2
        FE1 = Val(Replace(Folha1.FE1c.Text, ",", ".")) 'Fator da espessura diminuida do dente 1 na normal
        FE2 = Val(Replace(Folha1.FE2c.Text, ",", ".")) 'Fator da espessura diminuida do dente 2 na normal
        FRP = Val(Replace(Folha1.FRPc.Text, ",", "."))
        ' DivF is the number of steps the tip-to-root depth is cut into, and it also sizes the
        ' point arrays below. If it is 0, the step size becomes a Double division by zero
        ' (infinity or NaN) and the profile loops run no iteration, so only the tip points are
        ' produced.
        DivF = Val(Replace(Folha1.DivFc.Text, ",", "."))
        Dpino1 = Val(Replace(Folha1.Dpino1c.Text, ",", "."))
        Dpino2 = Val(Replace(Folha1.Dpino2c.Text, ",", "."))
        NZ1 = Val(Replace(Folha1.NZ1c.Text, ",", "."))
        NZ2 = Val(Replace(Folha1.NZ2c.Text, ",", "."))

        ' TransNorm is used as a multiplier on Betarad in the profile loops. Unchecked gives 1, so
        ' half-widths are divided by cos(Beta). Checked gives 0, cos(0) = 1, and they stay as
        ' computed. Example: Beta = 15 and unchecked turns a half-width of 1.5 into 1.5 / 0.9659 ≈
        ' 1.553.
        If Folha1.TransNormc.Checked = False Then
            TransNorm = 1
        Else
            TransNorm = 0
        End If

        'Se o caso for de roda única o Z2 sempre será 0
        If Z2 = 0 Then
            ' With Z2 = 0 every wheel-2 output control is hidden. The Else branch makes them
            ' visible again, so a later run with a nonzero Z2 restores them.
            Folha1.DE2c.Visible = False
            Folha1.DP2c.Visible = False
            Folha1.DI2c.Visible = False
            Folha1.SSo2c.Visible = False
            Folha1.SSe2c.Visible = False
            Folha1.DB2c.Visible = False
            Folha1.RP2c.Visible = False
            Folha1.Dpino2c.Visible = False
            Folha1.MM2c.Visible = False
            Folha1.NZ2c.Visible = False
            Folha1.W2c.Visible = False
            Folha1.X2c.Visible = False
            Folha1.DPdeslo2c.Visible = False
        Else
            Folha1.DE2c.Visible = True
            Folha1.DP2c.Visible = True
            Folha1.DI2c.Visible = True
            Folha1.SSo2c.Visible = True
            Folha1.SSe2c.Visible = True
            Folha1.DB2c.Visible = True
            Folha1.RP2c.Visible = True
            Folha1.Dpino2c.Visible = True
            Folha1.MM2c.Visible = True
            Folha1.NZ2c.Visible = True
            Folha1.W2c.Visible = True
            Folha1.X2c.Visible = True
            Folha1.DPdeslo2c.Visible = True
        End If

        ' Tip and root diameters are locked and shown in blue because this routine fills them
        ' itself, either from the formulas below or from the stored overrides DE1g, DI1g, DE2g and
        ' DI2g.
        Folha1.DE1c.ReadOnly = True
        Folha1.DI1c.ReadOnly = True
        Folha1.DE1c.ForeColor = Color.Blue
        Folha1.DI1c.ForeColor = Color.Blue

        Folha1.DE2c.ReadOnly = True
        Folha1.DI2c.ReadOnly = True
        Folha1.DE2c.ForeColor = Color.Blue
        Folha1.DI2c.ForeColor = Color.Blue

        ' Degrees to radians. Alfa = 20 gives 0.3491.
        Alfarad = Alfa * Pi / 180
        Betarad = Beta * Pi / 180

        ' Involute function tan(a) − a of the normal pressure angle. For 20° it is 0.3640 − 0.3491
        ' ≈ 0.0149.
        evoalfa = Math.Tan(Alfarad) - (Alfarad)

        ' Helicoidal is 0 only for Beta = 0. Any other value, negative included, gives 1.
        If Beta = 0 Then
            Helicoidal = 0
        Else
            Helicoidal = 1
        End If


        'Cálculo de vários valores para a folha 1
        DP1 = Mn * Z1 / Math.Cos(Betarad)
        ' Pitch diameter is normal module times teeth divided by cos(Beta), the same as DP1 just
        ' above. Mn = 2 and Z = 20 give 40 when Beta = 0, and 40 / 0.9659 ≈ 41.41 when Beta = 15.
        ' With Z2 = 0, DP2 is 0.
        DP2 = Mn * Z2 / Math.Cos(Betarad)
        ' FormatNumber rounds to casa decimals. TriState.False in the GroupDigits position keeps
        ' thousands separators out of these fields.
        Folha1.DP1c.Text = FormatNumber(DP1, casa, , , TriState.False)
        Folha1.DP2c.Text = FormatNumber(DP2, casa, , , TriState.False)

        ' Nominal centre distance is the mean of the two pitch diameters: 40 and 60 give 50. The
        ' ECc field is overwritten further down by the corrected value ECReal.
        Ec = (DP2 + DP1) / 2
        Folha1.ECc.Text = FormatNumber(Ec, casa, , , TriState.False)

        ' Profile-shifted diameter DP + 2·X·Mn. DP1 = 40, X1 = 0.5 and Mn = 2 give 42.
        DPdeslo1 = DP1 + 2 * X1 * Mn
        DPdeslo2 = DP2 + 2 * X2 * Mn

        Folha1.DPdeslo1c.Text = FormatNumber(DPdeslo1, casa, , , TriState.False)
        Folha1.DPdeslo2c.Text = FormatNumber(DPdeslo2, casa, , , TriState.False)

        ' Lead of the helix is π·DP / tan(Beta). For Beta = 0 the tangent is 0, and Double
        ' division then gives infinity, or NaN when DP is also 0, instead of an exception.
        passohel1 = DP1 * Pi / Math.Tan(Betarad)
        passohel2 = DP2 * Pi / Math.Tan(Betarad)

        ' mudaDE1 = 1 selects the stored override DE1g. Otherwise the tip is the shifted diameter
        ' plus 2·Mn·AD1: 42 + 2·2·1 = 46. Each of the four tip and root diameters makes this
        ' choice on its own flag.
        If mudaDE1 = 1 Then
            DE1 = DE1g
        Else
            DE1 = DPdeslo1 + 2 * Mn * AD1
        End If

        If mudaDE2 = 1 Then
            DE2 = DE2g
        Else
            DE2 = DPdeslo2 + 2 * Mn * AD2
        End If

        Folha1.DE1c.Text = FormatNumber(DE1, casa, , , TriState.False)
        Folha1.DE2c.Text = FormatNumber(DE2, casa, , , TriState.False)

        ' A computed root is taken from the tip chosen just above, so an overridden tip also moves
        ' the root. With DE1 = 46, Mn = 2, AD1 = 1 and FPD = 0.25 the root is 46 − 2·(2 + 0.5) =
        ' 41.
        If mudaDI1 = 1 Then
            DI1 = DI1g
        Else
            DI1 = DE1 - 2 * (Mn * AD1 + Mn * FPD)
        End If

        If mudaDI2 = 1 Then
            DI2 = DI2g
        Else
            DI2 = DE2 - 2 * (Mn * AD2 + Mn * FPD2)
        End If

        Folha1.DI1c.Text = FormatNumber(DI1, casa, , , TriState.False)
        Folha1.DI2c.Text = FormatNumber(DI2, casa, , , TriState.False)

        ' Both wheels get the same Mn·FRP. Only FRP is read from the form for this.
        RP1 = Mn * FRP
        RP2 = Mn * FRP
        Folha1.RP1c.Text = FormatNumber(RP1, casa, , , TriState.False)
        Folha1.RP2c.Text = FormatNumber(RP2, casa, , , TriState.False)

        'Cálculo do ângulo de pressão frontal
        apfrad = Math.Atan(Math.Tan(Alfarad) / Math.Cos(Betarad))
        ' The transverse pressure angle comes from atan(tan(Alfa) / cos(Beta)) and is converted
        ' back to degrees for display. Alfa = 20 and Beta = 15 give 0.3640 / 0.9659 = 0.3768,
        ' about 20.65°. With Beta = 0 it equals Alfa.
        apf = apfrad * 180 / Pi
        Folha1.apfc.Text = FormatNumber(apf, casa, , , TriState.False)

        'Cálculo do ângulo de evolvente do ângulo de pressão frontal
        evoapf = Math.Tan(apfrad) - (apfrad)

        Dim aaaa As Double
        ' Involute of the working pressure angle: inv(transverse angle) + 2·tan(Alfa)·(X1 +
        ' X2)/(Z1 + Z2). When X1 + X2 = 0 it equals evoapf. With X1 + X2 = 0.5, Z1 + Z2 = 50 and
        ' Alfa = 20, it adds 2·0.364·0.5/50 ≈ 0.0073.
        aaaa = evoapf + (2 * Math.Tan(Alfarad) * (X1 + X2) / (Z1 + Z2))

        ' ENVSM must hold this value before NewtonRaphson_1 runs, and CENCSM is read right after
        ' it. The exchange goes through these module-level variables, not arguments, so moving
        ' either line past the call would use a stale value.
        ENVSM = aaaa

        Call NewtonRaphson_1()


        Dim bb As Double
        bb = CENCSM

        ' ECReal = Ec·cos(transverse angle)/cos(bb), with bb in radians. If bb equals apfrad,
        ' ECReal equals Ec. Ec = 50, a transverse angle of 20° and bb = 21° give 50·0.9397/0.9336
        ' ≈ 50.33. Wheel 2 is drawn at this X offset in the DXF.
        ECReal = Ec * Math.Cos(apfrad) / (Math.Cos(bb))

        Folha1.ECc.Text = FormatNumber(ECReal, casa, , , TriState.False)

        'Cálculo do passo radial dos dentes
        passo = Mn * Pi
        ' Pitch measured on the normal module: Mn = 2 gives 6.2832.
        Folha1.passoc.Text = FormatNumber(passo, casa, , , TriState.False)


        'Cálculo do modulo frontal (radial)
        MNf = Mn / (Math.Cos(Betarad))
        ' Transverse module Mn / cos(Beta). Mn = 2 and Beta = 15 give 2.0706, and a frontal pitch
        ' of 2.0706·π ≈ 6.505 on the next field.
        Folha1.MFc.Text = FormatNumber(MNf, casa, , , TriState.False)


        'Cálculo do passo frontal
        Folha1.passofc.Text = FormatNumber(MNf * Pi, casa, , , TriState.False)


        '--------------- Cálculo do diametro de base -------------------------
        DB1 = DP1 * Math.Cos(apfrad)
        ' Base diameter is the pitch diameter times the cosine of the transverse pressure angle:
        ' 40·cos 20° ≈ 37.588. The profile loops below never sample inside it.
        DB2 = DP2 * Math.Cos(apfrad)
        Folha1.DB1c.Text = FormatNumber(DB1, casa, , , TriState.False)
        Folha1.DB2c.Text = FormatNumber(DB2, casa, , , TriState.False)


        '------------ Cálculo das espessuras sobre os dentes -------------

        SSo1 = (Mn * (Pi / 2 + (2 * X1 * Math.Tan(Alfarad))))
        ' Tooth thickness on the pitch circle is Mn·(π/2 + 2·X·tan(Alfa)). Mn = 2 gives 3.1416
        ' with X = 0 and 2·(1.5708 + 0.364) ≈ 3.870 with X = 0.5.
        SSo2 = (Mn * (Pi / 2 + (2 * X2 * Math.Tan(Alfarad))))
        ' Only the displayed value has FE1 subtracted. SSo1 itself keeps the full thickness.
        Folha1.SSo1c.Text = FormatNumber(SSo1 - FE1, casa, , , TriState.False) 'formulação antiga de FE1*2
        Folha1.SSo2c.Text = FormatNumber(SSo2 - FE2, casa, , , TriState.False) 'formulação antiga de FE2*2

        ' SSo1t and SSo2t receive the full thicknesses, without the FE reduction.
        SSo1t = SSo1
        SSo2t = SSo2

        Dim bn1, bn2 As Double
        Dim bn1a, bn2a As Double
        ' DB/DE is the cosine of the pressure angle at the tip. Acos recovers that angle and the
        ' next lines take its involute. DB = 37.588 and DE = 44 give 0.8543, about 31.3°, and an
        ' involute of about 0.062. If DE were below DB the ratio would exceed 1 and Acos would
        ' return NaN.
        bn1 = DB1 / DE1
        bn2 = DB2 / DE2
        bn1a = Math.Acos(bn1)
        bn2a = Math.Acos(bn2)
        Dim evoa1, evoa2 As Double
        evoa1 = Math.Tan(bn1a) - bn1a
        evoa2 = Math.Tan(bn2a) - bn2a


        Dim beta_oc1 As Double
        Dim beta_oc2 As Double
        ' Helix angle at the tip diameter, from tan(Beta)·DE/DP. It is 0 for a spur wheel.
        beta_oc1 = Math.Atan(Math.Tan(Betarad) * (DE1 / DP1))
        beta_oc2 = Math.Atan(Math.Tan(Betarad) * (DE2 / DP2))
        Dim evoBeta_oc1 As Double
        Dim evoBeta_oc2 As Double
        evoBeta_oc1 = Math.Tan(beta_oc1) - beta_oc1
        evoBeta_oc2 = Math.Tan(beta_oc2) - beta_oc2

        Dim bb1, bb2 As Double

        ' Half the angular tooth thickness at the tip: π/(2Z) + 2·X·tan(Alfa)/Z + evoapf − inv(tip
        ' angle). Z = 20, X = 0, evoapf = 0.0149 and a tip involute of 0.062 give 0.0785 + 0.0149
        ' − 0.062 ≈ 0.0314 rad.
        bb1 = (Pi + (4 * X1 * Math.Tan(Alfarad))) / (2 * Z1) + evoapf - evoa1
        bb2 = (Pi + (4 * X2 * Math.Tan(Alfarad))) / (2 * Z2) + evoapf - evoa2

        ' Chord across the tooth at the tip. For Beta = 0 the helix factors are 1 and it reduces
        ' to DE·sin(bb): 44·sin(0.0314) ≈ 1.38.
        SSe1 = (DE1 * (Math.Sin(bb1 * ((Math.Cos(beta_oc1)) ^ 3)) / Math.Cos(beta_oc1) ^ 2))
        SSe2 = (DE2 * (Math.Sin(bb2 * ((Math.Cos(beta_oc2)) ^ 3)) / Math.Cos(beta_oc2) ^ 2))


        ' These two fields pass TriState.UseDefault for GroupDigits, so regional digit grouping
        ' applies here, unlike the other fields.
        Folha1.SSe1c.Text = FormatNumber(SSe1 - FE1, casa, , , TriState.UseDefault) 'formulação antiga de FE1*2
        Folha1.SSe2c.Text = FormatNumber(SSe2 - FE2, casa, , , TriState.UseDefault) 'formulação antiga de FE1*2

        'Chamada de subrotina para fazer o recalculo das espessuras sobre dentes
        Call RECALSOBREDENTES1()


        'Chamada de subrotina para realizar o recalculo das espessuras sobre pinos
        Call RESOBREPINOS2()

        'Cálculo dos pontos da curva que descreve o dente do engrenagem
        'sempre da menor para maior

        Dim xxx(DivF) As Double
        ' VB array bounds are upper indices, so each array holds DivF + 1 points, indices 0
        ' through DivF. zzz, zz, zzz2 and zz2 have one extra slot, DivF + 1, for the root point.
        Dim yyy(DivF) As Double
        ' zzz and zz hold the wheel 1 points, and zzz2 and zz2 the wheel 2 points. The first array
        ' of each pair is the half-width across the tooth, drawn as X. The second is the distance
        ' from the wheel centre along the tooth axis, drawn as Y.
        Dim zzz(DivF + 1) As Double
        Dim zz(DivF + 1) As Double
        Dim zzz2(DivF + 1) As Double
        Dim zz2(DivF + 1) As Double

        ' zzz1 collects the text point list, one "x,y" pair per line after a heading for each
        ' wheel. It ends up on the clipboard, in LOGform and in diamtextoglobal.
        Dim zzz1 As String = ""
        ' contax and contax2 become 1 once a sample diameter has been clamped to the base circle.
        ' That triggers the root point and ends that wheel's loop.
        Dim contax As Integer = 0
        Dim contax2 As Integer = 0
        Dim valoresParaacharding(DivF) As Double

        ' The clipboard is emptied first. It is filled again with the finished list once the DXF
        ' is written.
        Clipboard.Clear()

        Try
            ' CreateText creates or overwrites caminho & nomearq & ".DXF". Using closes the file
            ' even if an exception leaves the block. The file holds one ENTITIES section of
            ' group-code and value pairs on alternating lines.
            Using vb2 As IO.StreamWriter = IO.File.CreateText(caminho & nomearq & ".DXF")

                ' Group codes 0 SECTION and 2 ENTITIES open the only section written. ENDSEC and
                ' EOF close it at the end of the block.
                vb2.WriteLine("0")
                vb2.WriteLine("SECTION")
                vb2.WriteLine("2")
                vb2.WriteLine("ENTITIES")
                ' Abre o arquivo remove tudo e cria o arquivo DXF com o nome correto 

                'para o dente da Roda 1

                xxx(0) = DE1
                ' Sampling starts at each wheel's tip diameter. xxx holds the wheel 1 diameters
                ' and yyy the wheel 2 diameters.
                yyy(0) = DE2

                Dim Deltadp1 As Double
                Dim Deltadp2 As Double

                ' Diameter step per sample. DE1 = 46, DI1 = 41 and DivF = 10 give 0.5, so the loop
                ' visits 45.5, 45 … 41 unless it reaches the base circle first.
                Deltadp1 = (DE1 - DI1) / DivF
                Deltadp2 = (DE2 - DI2) / DivF

                zzz1 = zzz1 & " Dados da roda 1 " & Environment.NewLine

                'Cálculo inicial para diâmetro maior


                bn1 = DB1 / xxx(0)
                ' This repeats the tip calculation above with xxx(0) in place of DE1, so point 0
                ' is the corner of the tooth tip.
                bn1a = Math.Acos(bn1)
                evoa1 = Math.Tan(bn1a) - bn1a

                beta_oc1 = Math.Atan(Math.Tan(Betarad) * (xxx(0) / DP1))
                evoBeta_oc1 = Math.Tan(beta_oc1) - beta_oc1

                bb1 = (Pi + (4 * X1 * Math.Tan(Alfarad))) / (2 * Z1) + evoapf - evoa1
                ' Half the tip chord gives the X half-width, and d/2·cos(bb) gives the Y height. A
                ' diameter of 44 with bb = 0.0314 gives about (0.69, 21.99).
                zzz(0) = (xxx(0) * (Math.Sin(bb1 * ((Math.Cos(beta_oc1)) ^ 3)) / Math.Cos(beta_oc1) ^ 2)) / 2
                zz(0) = xxx(0) * (Math.Cos(bb1)) / 2
                zzz(0) = zzz(0) / Math.Cos(Betarad * TransNorm)

                ' Converting the Double to a string uses the current culture, so any decimal comma
                ' is replaced and the list always uses periods, with the comma kept as the X,Y
                ' separator.
                Dim auxzz As String = zzz(0)
                Dim auxzz2 As String = zz(0)
                auxzz = Replace(auxzz, ",", ".")
                auxzz2 = Replace(auxzz2, ",", ".")
                zzz1 = zzz1 & auxzz & "," & auxzz2 & Environment.NewLine

                Dim auxyy As String
                Dim auxyy2 As String

                ' Each step moves the sample diameter inward by one Deltadp from the tip.
                For cont = 1 To DivF

                    xxx(cont) = xxx(0) - (Deltadp1 * cont)
                    ' Inside the base circle DB1/d exceeds 1, so Acos would give NaN. The diameter
                    ' is clamped to DB1 and flagged, which makes this the last involute point.
                    If xxx(cont) < DB1 Then
                        xxx(cont) = DB1
                        contax = 1
                    End If

                    bn1 = DB1 / xxx(cont)
                    bn1a = Math.Acos(bn1)
                    evoa1 = Math.Tan(bn1a) - bn1a

                    beta_oc1 = Math.Atan(Math.Tan(Betarad) * (xxx(cont) / DP1))
                    evoBeta_oc1 = Math.Tan(beta_oc1) - beta_oc1

                    bb1 = (Pi + (4 * X1 * Math.Tan(Alfarad))) / (2 * Z1) + evoapf - evoa1
                    zzz(cont) = (xxx(cont) * (Math.Sin(bb1 * ((Math.Cos(beta_oc1)) ^ 3)) / Math.Cos(beta_oc1) ^ 2)) / 2
                    zz(cont) = xxx(cont) * (Math.Cos(bb1)) / 2
                    zzz(cont) = zzz(cont) / Math.Cos(Betarad * TransNorm)

                    ' Writing the Double to virg.Text and reading it back converts it with the
                    ' current culture, the same as CStr. The comma swap then gives period decimals
                    ' for the DXF and the list.
                    Folha1.virg.Text = zzz(cont)
                    auxzz = Folha1.virg.Text
                    auxzz = Replace(auxzz, ",", ".")
                    Folha1.virg.Text = zz(cont)
                    auxzz2 = Folha1.virg.Text
                    auxzz2 = Replace(auxzz2, ",", ".")
                    zzz1 = zzz1 & auxzz & "," & auxzz2 & Environment.NewLine

                    If cont >= 1 Then
                        ' Each step writes two LINE entities: the previous point to the current
                        ' one, and the same segment with X negated, so both flanks are symmetric
                        ' about the Y axis. Group 5 is the handle, 8 the layer, 10/20 the start
                        ' X/Y, 11/21 the end X/Y and 31 the end Z.
                        vb2.WriteLine("0")
                        vb2.WriteLine("LINE")
                        vb2.WriteLine("5")
                        vb2.WriteLine("76")
                        vb2.WriteLine("8")
                        vb2.WriteLine("0")
                        vb2.WriteLine("10")

                        Folha1.virg.Text = zzz(cont - 1)
                        auxzz = Folha1.virg.Text
                        auxzz = Replace(auxzz, ",", ".")

                        vb2.WriteLine(auxzz)
                        vb2.WriteLine("20")
                        Folha1.virg.Text = zz(cont - 1)
                        auxzz2 = Folha1.virg.Text
                        auxzz2 = Replace(auxzz2, ",", ".")
                        vb2.WriteLine(auxzz2)
                        vb2.WriteLine("11")
                        Folha1.virg.Text = zzz(cont)
                        auxyy = Folha1.virg.Text
                        auxyy = Replace(auxyy, ",", ".")

                        vb2.WriteLine(auxyy)
                        vb2.WriteLine("21")
                        Folha1.virg.Text = zz(cont)
                        auxyy2 = Folha1.virg.Text
                        auxyy2 = Replace(auxyy2, ",", ".")
                        vb2.WriteLine(auxyy2)
                        vb2.WriteLine("31")
                        vb2.WriteLine("0.0")

                        vb2.WriteLine("0")
                        vb2.WriteLine("LINE")
                        vb2.WriteLine("5")
                        vb2.WriteLine("76")
                        vb2.WriteLine("8")
                        vb2.WriteLine("0")
                        vb2.WriteLine("10")

                        ' Mirror flank: the same segment with X negated.
                        Folha1.virg.Text = -1 * zzz(cont - 1)
                        auxzz = Folha1.virg.Text
                        auxzz = Replace(auxzz, ",", ".")

                        vb2.WriteLine(auxzz)
                        vb2.WriteLine("20")
                        Folha1.virg.Text = zz(cont - 1)
                        auxzz2 = Folha1.virg.Text
                        auxzz2 = Replace(auxzz2, ",", ".")
                        vb2.WriteLine(auxzz2)
                        vb2.WriteLine("11")
                        Folha1.virg.Text = -1 * zzz(cont)
                        auxyy = Folha1.virg.Text
                        auxyy = Replace(auxyy, ",", ".")
                        vb2.WriteLine(auxyy)
                        vb2.WriteLine("21")
                        Folha1.virg.Text = zz(cont)
                        auxyy2 = Folha1.virg.Text
                        auxyy2 = Replace(auxyy2, ",", ".")
                        vb2.WriteLine(auxyy2)
                        vb2.WriteLine("31")
                        vb2.WriteLine("0.0")
                    End If


                    If contax = 1 Then  'junta os dois pontos adicionando o ponto mínimo
                        ' The angle of the clamped base-circle point, measured from the Y axis, is
                        ' reused to place a point on the root circle in the same direction, giving
                        ' a radial drop from base to root. Point (0.9, 18.77) gives 0.0479 rad,
                        ' which lands at about (0.86, 17.98) on a root radius of 18.
                        beta_oc1 = Math.Atan(zzz(cont) / zz(cont))
                        zzz(DivF + 1) = (DI1 / 2) * Math.Sin(beta_oc1)
                        zz(DivF + 1) = (DI1 / 2) * Math.Cos(beta_oc1)
                        Folha1.virg.Text = zzz(DivF + 1)
                        auxzz = Folha1.virg.Text
                        auxzz = Replace(auxzz, ",", ".")
                        Folha1.virg.Text = zz(DivF + 1)
                        auxzz2 = Folha1.virg.Text
                        auxzz2 = Replace(auxzz2, ",", ".")
                        zzz1 = zzz1 & auxzz & "," & auxzz2 & Environment.NewLine

                        ' If the clamp happens on the first step, the root point is still listed
                        ' but no segment is drawn to it.
                        If cont > 1 Then
                            vb2.WriteLine("0")
                            vb2.WriteLine("LINE")
                            vb2.WriteLine("5")
                            vb2.WriteLine("76")
                            vb2.WriteLine("8")
                            vb2.WriteLine("0")
                            vb2.WriteLine("10")


                            Folha1.virg.Text = zzz(cont)
                            auxzz = Folha1.virg.Text
                            auxzz = Replace(auxzz, ",", ".")


                            vb2.WriteLine(auxzz)
                            vb2.WriteLine("20")
                            Folha1.virg.Text = zz(cont)
                            auxzz2 = Folha1.virg.Text
                            auxzz2 = Replace(auxzz2, ",", ".")
                            vb2.WriteLine(auxzz2)
                            vb2.WriteLine("11")
                            Folha1.virg.Text = zzz(DivF + 1)
                            auxyy = Folha1.virg.Text
                            auxyy = Replace(auxyy, ",", ".")
                            vb2.WriteLine(auxyy)
                            vb2.WriteLine("21")
                            Folha1.virg.Text = zz(DivF + 1)
                            auxyy2 = Folha1.virg.Text
                            auxyy2 = Replace(auxyy2, ",", ".")
                            vb2.WriteLine(auxyy2)
                            vb2.WriteLine("31")
                            vb2.WriteLine("0.0")


                            vb2.WriteLine("0")
                            vb2.WriteLine("LINE")
                            vb2.WriteLine("5")
                            vb2.WriteLine("76")
                            vb2.WriteLine("8")
                            vb2.WriteLine("0")
                            vb2.WriteLine("10")

                            Folha1.virg.Text = -1 * zzz(cont)
                            auxzz = Folha1.virg.Text
                            auxzz = Replace(auxzz, ",", ".")


                            vb2.WriteLine(auxzz)
                            vb2.WriteLine("20")
                            Folha1.virg.Text = zz(cont)
                            auxzz2 = Folha1.virg.Text
                            auxzz2 = Replace(auxzz2, ",", ".")
                            vb2.WriteLine(auxzz2)
                            vb2.WriteLine("11")
                            Folha1.virg.Text = -1 * zzz(DivF + 1)
                            auxyy = Folha1.virg.Text
                            auxyy = Replace(auxyy, ",", ".")
                            vb2.WriteLine(auxyy)
                            vb2.WriteLine("21")
                            Folha1.virg.Text = zz(DivF + 1)
                            auxyy2 = Folha1.virg.Text
                            auxyy2 = Replace(auxyy2, ",", ".")
                            vb2.WriteLine(auxyy2)
                            vb2.WriteLine("31")
                            vb2.WriteLine("0.0")
                        End If

                        ' The loop stops here, and any remaining array slots stay 0 and unused. If
                        ' the root lies outside the base circle, no clamp occurs, the loop ends at
                        ' DI1 and no root point is added.
                        Exit For
                    End If

                Next

                ' The clipboard gets the wheel 1 list now. When Z2 > 0 it is replaced further down
                ' by the list for both wheels.
                Clipboard.SetText(zzz1)
                LOGform.Lista_de_pontos.Text = zzz1

                'agora faz o mesmo para a roda 2

                If Z2 > 0 Then

                    ' Wheel 2 repeats the wheel 1 sampling with yyy, DB2, DP2, X2 and Z2, under
                    ' the same clamp and root rules.
                    zzz1 = zzz1 & " Dados da roda 2 " & Environment.NewLine
                    bn2 = DB2 / yyy(0)
                    bn2a = Math.Acos(bn2)
                    evoa2 = Math.Tan(bn2a) - bn2a

                    beta_oc2 = Math.Atan(Math.Tan(Betarad) * (yyy(0) / DP2))
                    evoBeta_oc2 = Math.Tan(beta_oc2) - beta_oc2
                    bb2 = (Pi + (4 * X2 * Math.Tan(Alfarad))) / (2 * Z2) + evoapf - evoa2
                    zzz2(0) = (yyy(0) * (Math.Sin(bb2 * ((Math.Cos(beta_oc2)) ^ 3)) / Math.Cos(beta_oc2) ^ 2)) / 2
                    zz2(0) = yyy(0) * (Math.Cos(bb2)) / 2
                    zzz2(0) = zzz2(0) / Math.Cos(Betarad * TransNorm)

                    auxzz = zzz2(0)
                    auxzz2 = zz2(0)
                    auxzz = Replace(auxzz, ",", ".")
                    auxzz2 = Replace(auxzz2, ",", ".")
                    zzz1 = zzz1 & auxzz & "," & auxzz2 & Environment.NewLine


                    For cont = 1 To DivF

                        yyy(cont) = yyy(0) - (Deltadp2 * cont)
                        If yyy(cont) < DB2 Then
                            yyy(cont) = DB2
                            contax2 = 1
                        End If
                        bn2 = DB2 / yyy(cont)
                        bn2a = Math.Acos(bn2)
                        evoa2 = Math.Tan(bn2a) - bn2a

                        beta_oc2 = Math.Atan(Math.Tan(Betarad) * (yyy(cont) / DP2))
                        evoBeta_oc2 = Math.Tan(beta_oc2) - beta_oc2

                        bb2 = (Pi + (4 * X2 * Math.Tan(Alfarad))) / (2 * Z2) + evoapf - evoa2
                        zzz2(cont) = (yyy(cont) * (Math.Sin(bb2 * ((Math.Cos(beta_oc2)) ^ 3)) / Math.Cos(beta_oc2) ^ 2)) / 2
                        zz2(cont) = yyy(cont) * (Math.Cos(bb2)) / 2
                        zzz2(cont) = zzz2(cont) / Math.Cos(Betarad * TransNorm)

                        Folha1.virg.Text = zzz2(cont)
                        auxzz = Folha1.virg.Text
                        auxzz = Replace(auxzz, ",", ".")
                        Folha1.virg.Text = zz2(cont)
                        auxzz2 = Folha1.virg.Text
                        auxzz2 = Replace(auxzz2, ",", ".")
                        zzz1 = zzz1 & auxzz & "," & auxzz2 & Environment.NewLine

                        If cont >= 1 Then
                            vb2.WriteLine("0")
                            vb2.WriteLine("LINE")
                            vb2.WriteLine("5")
                            vb2.WriteLine("76")
                            vb2.WriteLine("8")
                            vb2.WriteLine("0")
                            vb2.WriteLine("10")

                            ' Every wheel 2 X coordinate in the DXF is shifted by ECReal so that
                            ' the wheel sits on the X axis at the corrected centre distance. The
                            ' coordinates in zzz1 stay unshifted.
                            Folha1.virg.Text = zzz2(cont - 1) + ECReal
                            auxzz = Folha1.virg.Text
                            auxzz = Replace(auxzz, ",", ".")

                            vb2.WriteLine(auxzz)
                            vb2.WriteLine("20")
                            Folha1.virg.Text = zz2(cont - 1)
                            auxzz2 = Folha1.virg.Text
                            auxzz2 = Replace(auxzz2, ",", ".")
                            vb2.WriteLine(auxzz2)
                            vb2.WriteLine("11")
                            Folha1.virg.Text = zzz2(cont) + ECReal
                            auxyy = Folha1.virg.Text
                            auxyy = Replace(auxyy, ",", ".")

                            vb2.WriteLine(auxyy)
                            vb2.WriteLine("21")
                            Folha1.virg.Text = zz2(cont)
                            auxyy2 = Folha1.virg.Text
                            auxyy2 = Replace(auxyy2, ",", ".")
                            vb2.WriteLine(auxyy2)
                            vb2.WriteLine("31")
                            vb2.WriteLine("0.0")

                            vb2.WriteLine("0")
                            vb2.WriteLine("LINE")
                            vb2.WriteLine("5")
                            vb2.WriteLine("76")
                            vb2.WriteLine("8")
                            vb2.WriteLine("0")
                            vb2.WriteLine("10")

                            Folha1.virg.Text = -1 * zzz2(cont - 1) + ECReal
                            auxzz = Folha1.virg.Text
                            auxzz = Replace(auxzz, ",", ".")

                            vb2.WriteLine(auxzz)
                            vb2.WriteLine("20")
                            Folha1.virg.Text = zz2(cont - 1)
                            auxzz2 = Folha1.virg.Text
                            auxzz2 = Replace(auxzz2, ",", ".")

                            vb2.WriteLine(auxzz2)
                            vb2.WriteLine("11")
                            Folha1.virg.Text = -1 * zzz2(cont) + ECReal
                            auxyy = Folha1.virg.Text
                            auxyy = Replace(auxyy, ",", ".")
                            vb2.WriteLine(auxyy)
                            vb2.WriteLine("21")
                            Folha1.virg.Text = zz2(cont)
                            auxyy2 = Folha1.virg.Text
                            auxyy2 = Replace(auxyy2, ",", ".")

                            vb2.WriteLine(auxyy2)
                            vb2.WriteLine("31")
                            vb2.WriteLine("0.0")
                        End If

                        If contax2 = 1 Then  'junta os dois pontos adicionando o ponto mínimo
                            ' Same projection onto the root circle as for wheel 1, here with DI2/2
                            ' as the radius.
                            beta_oc2 = Math.Atan(zzz2(cont) / zz2(cont))
                            zzz2(DivF + 1) = (DI2 / 2) * Math.Sin(beta_oc2)
                            zz2(DivF + 1) = (DI2 / 2) * Math.Cos(beta_oc2)
                            ' CStr gives the same culture conversion as the round trip through
                            ' virg.Text.
                            zzz1 = zzz1 & Replace(CStr(zzz2(DivF + 1)), ",", ".") & "," & Replace(CStr(zz2(DivF + 1)), ",", ".") & Environment.NewLine

                            If cont > 1 Then
                                vb2.WriteLine("0")
                                vb2.WriteLine("LINE")
                                vb2.WriteLine("5")
                                vb2.WriteLine("76")
                                vb2.WriteLine("8")
                                vb2.WriteLine("0")
                                vb2.WriteLine("10")


                                Folha1.virg.Text = zzz2(cont) + ECReal
                                auxzz = Folha1.virg.Text
                                auxzz = Replace(auxzz, ",", ".")


                                vb2.WriteLine(auxzz)
                                vb2.WriteLine("20")
                                Folha1.virg.Text = zz2(cont)
                                auxzz2 = Folha1.virg.Text
                                auxzz2 = Replace(auxzz2, ",", ".")
                                vb2.WriteLine(auxzz2)
                                vb2.WriteLine("11")
                                Folha1.virg.Text = zzz2(DivF + 1) + ECReal
                                auxyy = Folha1.virg.Text
                                auxyy = Replace(auxyy, ",", ".")
                                vb2.WriteLine(auxyy)
                                vb2.WriteLine("21")
                                Folha1.virg.Text = zz2(DivF + 1)
                                auxyy2 = Folha1.virg.Text
                                auxyy2 = Replace(auxyy2, ",", ".")
                                vb2.WriteLine(auxyy2)
                                vb2.WriteLine("31")
                                vb2.WriteLine("0.0")


                                vb2.WriteLine("0")
                                vb2.WriteLine("LINE")
                                vb2.WriteLine("5")
                                vb2.WriteLine("76")
                                vb2.WriteLine("8")
                                vb2.WriteLine("0")
                                vb2.WriteLine("10")

                                Folha1.virg.Text = -1 * zzz2(cont) + ECReal
                                auxzz = Folha1.virg.Text
                                auxzz = Replace(auxzz, ",", ".")


                                vb2.WriteLine(auxzz)
                                vb2.WriteLine("20")
                                Folha1.virg.Text = zz2(cont)
                                auxzz2 = Folha1.virg.Text
                                auxzz2 = Replace(auxzz2, ",", ".")
                                vb2.WriteLine(auxzz2)
                                vb2.WriteLine("11")
                                Folha1.virg.Text = -1 * zzz2(DivF + 1) + ECReal
                                auxyy = Folha1.virg.Text
                                auxyy = Replace(auxyy, ",", ".")
                                vb2.WriteLine(auxyy)
                                vb2.WriteLine("21")
                                Folha1.virg.Text = zz2(DivF + 1)
                                auxyy2 = Folha1.virg.Text
                                auxyy2 = Replace(auxyy2, ",", ".")
                                vb2.WriteLine(auxyy2)
                                vb2.WriteLine("31")
                                vb2.WriteLine("0.0")
                            End If
                            Exit For
                        End If
                    Next
                    ' The list now holds both wheels and replaces the wheel 1 copy set on the
                    ' clipboard earlier.
                    Clipboard.SetText(zzz1)
                End If

                'desenha circulos de identidade

                vb2.WriteLine("0")
                ' Tip circle of wheel 1, centred at the origin, with radius DE1/2. Group 330 is
                ' the owner handle and the 100 lines are subclass markers.
                vb2.WriteLine("CIRCLE")
                vb2.WriteLine("5")
                vb2.WriteLine("76")
                vb2.WriteLine("330")
                vb2.WriteLine("1F")

                vb2.WriteLine("100")
                vb2.WriteLine("AcDbEntity")

                vb2.WriteLine("8")
                vb2.WriteLine("0")

                vb2.WriteLine("100")
                vb2.WriteLine("AcDbCircle")

                vb2.WriteLine("10")
                vb2.WriteLine("0.0")
                vb2.WriteLine("20")
                vb2.WriteLine("0.0")
                vb2.WriteLine("30")
                vb2.WriteLine("0.0")
                vb2.WriteLine("40")


                Folha1.virg.Text = (DE1 / 2)
                auxyy2 = Folha1.virg.Text
                auxyy2 = Replace(auxyy2, ",", ".")

                vb2.WriteLine(auxyy2)
                ' The "0" written right after the radius opens the next entity.
                vb2.WriteLine("0")

                vb2.WriteLine("CIRCLE")
                vb2.WriteLine("5")
                vb2.WriteLine("76")
                vb2.WriteLine("330")
                vb2.WriteLine("1F")

                vb2.WriteLine("100")
                vb2.WriteLine("AcDbEntity")

                vb2.WriteLine("8")
                vb2.WriteLine("0")

                vb2.WriteLine("100")
                vb2.WriteLine("AcDbCircle")

                vb2.WriteLine("10")
                vb2.WriteLine("0.0")
                vb2.WriteLine("20")
                vb2.WriteLine("0.0")
                vb2.WriteLine("30")
                vb2.WriteLine("0.0")
                vb2.WriteLine("40")


                ' Root circle of wheel 1, with radius DI1/2.
                Folha1.virg.Text = (DI1 / 2)
                auxyy2 = Folha1.virg.Text
                auxyy2 = Replace(auxyy2, ",", ".")

                vb2.WriteLine(auxyy2)

                'fazer linha radial


                Dim angulinii As Double
                Dim yyi As Double
                Dim xxi As Double

                ' Half the angular pitch, 360/(2·Z1) degrees, in radians. Z1 = 20 gives 9° = 0.157
                ' rad. With DI1 = 41, the line runs from about (3.21, 20.25) on the root circle to
                ' the centre.
                angulinii = ((360 / (Z1 * 2)) * Pi / 180)
                yyi = (DI1 / 2) * Math.Sin(angulinii)
                xxi = (DI1 / 2) * Math.Cos(angulinii)


                vb2.WriteLine("0")
                vb2.WriteLine("LINE")
                vb2.WriteLine("5")
                vb2.WriteLine("76")
                vb2.WriteLine("8")
                vb2.WriteLine("0")
                vb2.WriteLine("10")


                ' The sine goes to X because the angle is measured from the Y axis, the same axis
                ' the tooth is drawn along.
                Folha1.virg.Text = yyi
                auxzz = Folha1.virg.Text
                auxzz = Replace(auxzz, ",", ".")


                vb2.WriteLine(auxzz)
                vb2.WriteLine("20")
                Folha1.virg.Text = xxi
                auxzz2 = Folha1.virg.Text
                auxzz2 = Replace(auxzz2, ",", ".")


                vb2.WriteLine(auxzz2)
                vb2.WriteLine("11")
                vb2.WriteLine("0.0")
                vb2.WriteLine("21")
                vb2.WriteLine("0.0")
                vb2.WriteLine("31")
                vb2.WriteLine("0.0")

                ' The second radial line mirrors the first across the Y axis.
                yyi = -1 * yyi
                vb2.WriteLine("0")
                vb2.WriteLine("LINE")
                vb2.WriteLine("5")
                vb2.WriteLine("76")
                vb2.WriteLine("8")
                vb2.WriteLine("0")
                vb2.WriteLine("10")


                Folha1.virg.Text = yyi
                auxzz = Folha1.virg.Text
                auxzz = Replace(auxzz, ",", ".")


                vb2.WriteLine(auxzz)
                vb2.WriteLine("20")
                Folha1.virg.Text = xxi
                auxzz2 = Folha1.virg.Text
                auxzz2 = Replace(auxzz2, ",", ".")


                vb2.WriteLine(auxzz2)
                vb2.WriteLine("11")
                vb2.WriteLine("0.0")
                vb2.WriteLine("21")
                vb2.WriteLine("0.0")
                vb2.WriteLine("31")
                vb2.WriteLine("0.0")

                ' This block runs for any nonzero Z2, while the wheel 2 profile above needs Z2 >
                ' 0. A negative Z2 therefore gets circles and radial lines but no flank.
                If Z2 <> 0 Then

                    vb2.WriteLine("0")
                    vb2.WriteLine("CIRCLE")
                    vb2.WriteLine("5")
                    vb2.WriteLine("76")
                    vb2.WriteLine("330")
                    vb2.WriteLine("1F")

                    vb2.WriteLine("100")
                    vb2.WriteLine("AcDbEntity")

                    vb2.WriteLine("8")
                    vb2.WriteLine("0")

                    vb2.WriteLine("100")
                    vb2.WriteLine("AcDbCircle")

                    vb2.WriteLine("10")
                    ' The wheel 2 circles are centred at (ECReal, 0).
                    vb2.WriteLine(Replace(CStr(ECReal), ",", "."))
                    vb2.WriteLine("20")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("30")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("40")

                    Folha1.virg.Text = DE2 / 2
                    auxyy2 = Folha1.virg.Text
                    auxyy2 = Replace(auxyy2, ",", ".")

                    vb2.WriteLine(auxyy2)
                    vb2.WriteLine("0")

                    vb2.WriteLine("CIRCLE")
                    vb2.WriteLine("5")
                    vb2.WriteLine("76")
                    vb2.WriteLine("330")
                    vb2.WriteLine("1F")

                    vb2.WriteLine("100")
                    vb2.WriteLine("AcDbEntity")

                    vb2.WriteLine("8")
                    vb2.WriteLine("0")

                    vb2.WriteLine("100")
                    vb2.WriteLine("AcDbCircle")

                    vb2.WriteLine("10")
                    vb2.WriteLine(Replace(CStr(ECReal), ",", "."))
                    vb2.WriteLine("20")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("30")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("40")


                    Folha1.virg.Text = (DI2 / 2)
                    auxyy2 = Folha1.virg.Text
                    auxyy2 = Replace(auxyy2, ",", ".")

                    vb2.WriteLine(auxyy2)

                    'fazer linha radial

                    Dim angulinii2 As Double
                    Dim yyi2 As Double
                    Dim xxi2 As Double

                    ' Half-pitch radial lines for wheel 2, ending at its centre (ECReal, 0).
                    angulinii2 = ((360 / (Z2 * 2)) * Pi / 180)
                    yyi2 = (DI2 / 2) * Math.Sin(angulinii2)
                    xxi2 = (DI2 / 2) * Math.Cos(angulinii2)


                    vb2.WriteLine("0")
                    vb2.WriteLine("LINE")
                    vb2.WriteLine("5")
                    vb2.WriteLine("76")
                    vb2.WriteLine("8")
                    vb2.WriteLine("0")
                    vb2.WriteLine("10")


                    Folha1.virg.Text = yyi2 + ECReal
                    auxzz = Folha1.virg.Text
                    auxzz = Replace(auxzz, ",", ".")


                    vb2.WriteLine(auxzz)
                    vb2.WriteLine("20")
                    Folha1.virg.Text = xxi2
                    auxzz2 = Folha1.virg.Text
                    auxzz2 = Replace(auxzz2, ",", ".")


                    vb2.WriteLine(auxzz2)
                    vb2.WriteLine("11")

                    Folha1.virg.Text = ECReal
                    auxzz = Folha1.virg.Text
                    auxzz = Replace(auxzz, ",", ".")

                    vb2.WriteLine(auxzz)
                    vb2.WriteLine("21")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("31")
                    vb2.WriteLine("0.0")

                    yyi2 = -1 * yyi2
                    vb2.WriteLine("0")
                    vb2.WriteLine("LINE")
                    vb2.WriteLine("5")
                    vb2.WriteLine("76")
                    vb2.WriteLine("8")
                    vb2.WriteLine("0")
                    vb2.WriteLine("10")

                    Folha1.virg.Text = yyi2 + ECReal
                    auxzz = Folha1.virg.Text
                    auxzz = Replace(auxzz, ",", ".")

                    vb2.WriteLine(auxzz)
                    vb2.WriteLine("20")
                    Folha1.virg.Text = xxi2
                    auxzz2 = Folha1.virg.Text
                    auxzz2 = Replace(auxzz2, ",", ".")

                    vb2.WriteLine(auxzz2)
                    vb2.WriteLine("11")

                    Folha1.virg.Text = ECReal
                    auxzz = Folha1.virg.Text
                    auxzz = Replace(auxzz, ",", ".")

                    vb2.WriteLine(auxzz)
                    vb2.WriteLine("21")
                    vb2.WriteLine("0.0")
                    vb2.WriteLine("31")
                    vb2.WriteLine("0.0")
                End If

                ' A TEXT entity 10 units high is placed at X = 0, 50 units below wheel 1's tip
                ' circle, stating that the drawing has no backlash.
                vb2.WriteLine("0")
                vb2.WriteLine("TEXT")
                vb2.WriteLine("5")
                vb2.WriteLine("77")
                vb2.WriteLine("330")
                vb2.WriteLine("1F")
                vb2.WriteLine("100")
                vb2.WriteLine("AcDbEntity")
                vb2.WriteLine("8")
                vb2.WriteLine("0")
                vb2.WriteLine("100")
                vb2.WriteLine("AcDbText")
                vb2.WriteLine("10")
                vb2.WriteLine("0.0")
                vb2.WriteLine("20")
                Folha1.virg.Text = (-1 * (DE1 / 2) - 50)
                auxyy2 = Folha1.virg.Text
                auxyy2 = Replace(auxyy2, ",", ".")

                vb2.WriteLine(auxyy2)
                vb2.WriteLine("30")
                vb2.WriteLine("0.0")
                vb2.WriteLine("40")
                vb2.WriteLine("10.0")
                vb2.WriteLine("1")
                vb2.WriteLine("Desenho gerado sem folga nos dentes")
                vb2.WriteLine("100")
                vb2.WriteLine("AcDbText")
                vb2.WriteLine("0")
                ' ENDSEC closes the ENTITIES section and EOF ends the file.
                vb2.WriteLine("ENDSEC")
                vb2.WriteLine("0")
                vb2.WriteLine("EOF")
                ' Flush pushes the buffered text to disk, and leaving the Using block then closes
                ' the file.
                vb2.Flush()

            End Using
        Catch ex As IO.IOException
            ' Only IOException is caught, with a message that the file is open in another program.
            ' Any other exception leaves this routine.
            MsgBox("Impossível criar arquivo DXF por ele estar aberto em outro software. Por favor feche o visualizador DXF e crie novamente o arquivo DXF usando o botão Criar pontos e desenho.")
        End Try


        ' This runs whether or not the DXF was written. After an IO failure, zzz1 holds whatever
        ' points were built before it.
        LOGform.Lista_de_pontos.Text = zzz1

        ' diamtextoglobal keeps the same point list in a module-level variable.
        diamtextoglobal = zzz1

        Dim bn As Double
        Dim bna As Double
        Dim evoa As Double

        Dim beta_oc11 As Double
        Dim SSeo1 As Double
        Dim SSeo2 As Double
        Dim SSeo11 As Double
        Dim SSeo22 As Double

        'Cálculo do ângulo pela parte direita "Beta_oc" que começa certo, mas acaba errado 0,0000319 rd

        bn = DB1 / DP1
        bna = Math.Acos(bn)
        evoa = Math.Tan(bna) - bna
        beta_oc11 = SSo1 / DP1 + evoalfa - evoa
        SSeo1 = DP1 / 2 * Math.Sin(beta_oc11)
        SSeo2 = DP1 / 2 * Math.Cos(beta_oc11)

        bn = DB2 / DP2
        bna = Math.Acos(bn)
        evoa = Math.Tan(bna) - bna
        beta_oc11 = SSo2 / DP2 + evoalfa - evoa
        SSeo11 = DP2 / 2 * Math.Sin(beta_oc11)
        SSeo22 = DP2 / 2 * Math.Cos(beta_oc11)

        contax = 0
        contax2 = 0

        ' After a recalculation, Calcular is greyed, disabled and hidden, Recalcular is hidden,
        ' and Button5 gets black text.
        Folha1.Calcular.ForeColor = Color.Silver
        Folha1.Calcular.Enabled = False
        Folha1.Calcular.Visible = False
        Folha1.Button5.ForeColor = Color.Black
        Folha1.Recalcular.Visible = False

100:
    End Sub

End Module
