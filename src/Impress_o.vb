''' <summary>
''' Builds the text of a printed gear report from a finished calculation and leaves it in the shared
''' strings printdoc and printdoc2 instead of returning anything. It reads values from the text
''' boxes on the form Folha1 and from shared numeric variables, so a gear calculation must have run
''' before it is called. It uses the empty outer-diameter box of the first gear as the sign that no
''' calculation exists. The first gear's section is always written, the second gear's only when
''' Roda2sim is checked, and the detail page text only when the Preferencias.CheckBox2 option is
''' checked.
''' </summary>
Module Impressão

    Public Sub Prepara_impressão_1()
        ' The page counters are set before the empty check, so they change even on an early exit,
        ' and totpag is 2 even when no detail page is built.
        pageNum = 1
        totpag = 2

        ' An empty DE1c means no calculation has filled the form. The exit comes before the
        ' strings are cleared, so printdoc and printdoc2 keep whatever an earlier call left in
        ' them.
        If Folha1.DE1c.Text = "" Then
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo de engrenagem para poder imprimir o relatório.")
            Exit Sub
        End If

        ' Clearing both strings stops an earlier detail page from carrying over when CheckBox2 is
        ' now unchecked.
        printdoc = ""
        printdoc2 = ""

        printdoc = "Programa Roda dentada" & Environment.NewLine

        ' The version comes from the application's assembly information, so the report shows the
        ' build that printed it.
        printdoc = printdoc & String.Format("Version {0}", My.Application.Info.Version.ToString()) & Environment.NewLine

        printdoc = printdoc & "Licenciado para : " & cliente & Environment.NewLine & Environment.NewLine

        ' The folder and file name are joined as they are, with no separator added, so caminho
        ' must already end with one for the path to read correctly.
        printdoc = printdoc & "Arquivo                 : " & caminho & nomearq & Environment.NewLine

        ' The timestamp uses the current culture's default date and time format.
        printdoc = printdoc & "Data/hora da impressão  : " & DateTime.Now.ToString()
        printdoc = printdoc & Environment.NewLine & Environment.NewLine

        ' The labels are padded with spaces so the colons line up, which only works when the text
        ' is printed in a fixed-width font.
        printdoc = printdoc & "Engrenagem                     : Roda1 " & Environment.NewLine
        printdoc = printdoc & "Módulo                         : " & Folha1.MNc.Text & Environment.NewLine
        printdoc = printdoc & "Número de dentes               : " & Folha1.Z1c.Text & Environment.NewLine
        printdoc = printdoc & "angulo de pressão              : " & Folha1.Alfac.Text & Environment.NewLine
        printdoc = printdoc & "Ângulo de helice               : " & Folha1.Betac.Text & Environment.NewLine
        printdoc = printdoc & "Distância entre centros        : " & Folha1.ECc.Text & Environment.NewLine
        printdoc = printdoc & "Fator de correção X            : " & Folha1.X1c.Text & Environment.NewLine
        printdoc = printdoc & "Diâmetro externo               : " & Folha1.DE1c.Text & Environment.NewLine
        printdoc = printdoc & "Diâmetro primitivo             : " & Folha1.DP1c.Text & Environment.NewLine
        printdoc = printdoc & "Diâmetro interno               : " & Folha1.DI1c.Text & Environment.NewLine
        ' Tooth height is worked out from the numeric diameters instead of the text boxes, as half
        ' of outer minus root diameter. For example, DE1 = 54 and DI1 = 45 gives 4.5, shown with
        ' casa decimal places.
        printdoc = printdoc & "Altura do dente                : " & FormatNumber((DE1 - DI1) / 2, casa) & Environment.NewLine
        printdoc = printdoc & "Espessura circular             : " & Folha1.SSo1c.Text & Environment.NewLine
        printdoc = printdoc & "Espessura cordal cabeça        : " & Folha1.SSe1c.Text & Environment.NewLine
        printdoc = printdoc & "Diâmetro de base               : " & Folha1.DB1c.Text & Environment.NewLine
        printdoc = printdoc & "Raio do pé do dente            : " & Folha1.RP1c.Text & Environment.NewLine

        ' These four lines call FormatNumber with default digit grouping, so large values may get
        ' thousands separators. Lines that pass False as the fifth argument turn grouping off, so
        ' 12345.6 with casa = 2 prints as 12345.60 there.
        printdoc = printdoc & "Número de dentes a medir       : " & FormatNumber(NZ1, casa) & Environment.NewLine
        printdoc = printdoc & "Medida sobre dentes            : " & FormatNumber(W1, casa) & Environment.NewLine
        printdoc = printdoc & "Diametro do pino               : " & FormatNumber(Dpino1, casa) & Environment.NewLine
        printdoc = printdoc & "Medida sobre pinos             : " & FormatNumber(MM1, casa) & Environment.NewLine
        ' The helix lead is printed only for a positive helix angle. With Beta = 0, as on a spur
        ' gear, the line is left out, and so is a negative Beta.
        If Beta > 0 Then
            printdoc = printdoc & "Passo da hélice                : " & FormatNumber(passohel1, casa, , , False) & Environment.NewLine
        End If
        printdoc = printdoc & "Diâmetro início chanfro        : " & FormatNumber(Diainich1, casa, , , False) & Environment.NewLine
        printdoc = printdoc & "Ângulo do chanfro              : " & FormatNumber(chang1, casa, , , False) & Environment.NewLine
        ' The transverse chamfer angle follows the same Beta > 0 rule as the helix lead.
        If Beta > 0 Then
            printdoc = printdoc & "Ângulo do chanfro Transversal  : " & FormatNumber(chang1transv, casa, , , False) & Environment.NewLine
        End If
        printdoc = printdoc & "Comprimento do chanfro         : " & FormatNumber(comprch1, casa, , , False) & Environment.NewLine
        printdoc = printdoc & "Esp. cabeça normal com chanfro : " & FormatNumber(SNK1, casa, , , False) & Environment.NewLine

        ' The second gear's section reuses the shared module, pressure angle, helix angle and
        ' centre distance boxes. Only the tooth-specific fields come from the boxes ending in 2.
        If Folha1.Roda2sim.Checked = True Then

            printdoc = printdoc & Environment.NewLine
            printdoc = printdoc & "-----------------------------------------------------------------" & Environment.NewLine
            printdoc = printdoc & Environment.NewLine

            printdoc = printdoc & "Engrenagem                     : Roda2" & Environment.NewLine
            printdoc = printdoc & "Módulo                         : " & Folha1.MNc.Text & Environment.NewLine
            printdoc = printdoc & "Número de dentes               : " & Folha1.Z2c.Text & Environment.NewLine
            printdoc = printdoc & "angulo de pressão              : " & Folha1.Alfac.Text & Environment.NewLine
            printdoc = printdoc & "Ângulo de helice               : " & Folha1.Betac.Text & Environment.NewLine
            printdoc = printdoc & "Distância entre centros        : " & Folha1.ECc.Text & Environment.NewLine
            printdoc = printdoc & "Fator de correção X            : " & Folha1.X2c.Text & Environment.NewLine
            printdoc = printdoc & "Diâmetro externo               : " & Folha1.DE2c.Text & Environment.NewLine
            printdoc = printdoc & "Diâmetro primitivo             : " & Folha1.DP2c.Text & Environment.NewLine
            printdoc = printdoc & "Diâmetro interno               : " & Folha1.DI2c.Text & Environment.NewLine
            ' This is the same half-difference of outer and root diameters, using the second
            ' gear's numeric values.
            printdoc = printdoc & "Altura do dente                : " & FormatNumber((DE2 - DI2) / 2, casa) & Environment.NewLine
            printdoc = printdoc & "Espessura circular             : " & Folha1.SSo2c.Text & Environment.NewLine
            printdoc = printdoc & "Espessura cordal cabeça        : " & Folha1.SSe2c.Text & Environment.NewLine
            printdoc = printdoc & "Diâmetro de base               : " & Folha1.DB2c.Text & Environment.NewLine
            printdoc = printdoc & "Raio do pé do dente            : " & Folha1.RP2c.Text & Environment.NewLine

            printdoc = printdoc & "Número de dentes a medir       : " & FormatNumber(NZ2, casa) & Environment.NewLine
            printdoc = printdoc & "Medida sobre dentes            : " & FormatNumber(W2, casa) & Environment.NewLine
            printdoc = printdoc & "Diametro do pino               : " & FormatNumber(Dpino2, casa) & Environment.NewLine
            printdoc = printdoc & "Medida sobre pinos             : " & FormatNumber(MM2, casa) & Environment.NewLine
            If Beta > 0 Then
                printdoc = printdoc & "Passo da hélice                : " & FormatNumber(passohel2, casa, , , False) & Environment.NewLine
            End If
            printdoc = printdoc & "Diâmetro início chanfro        : " & FormatNumber(Diainich2, casa, , , False) & Environment.NewLine
            printdoc = printdoc & "Ângulo do chanfro              : " & FormatNumber(chang2, casa, , , False) & Environment.NewLine
            If Beta > 0 Then
                printdoc = printdoc & "Ângulo do chanfro Transversal  : " & FormatNumber(chang2transv, casa, , , False) & Environment.NewLine
            End If
            printdoc = printdoc & "Comprimento do chanfro         : " & FormatNumber(comprch2, casa, , , False) & Environment.NewLine
            printdoc = printdoc & "Esp. cabeça normal com chanfro : " & FormatNumber(SNK2, casa, , , False) & Environment.NewLine
        End If

        ' The detail page is built into printdoc2 as a separate text with its own copy of the
        ' header.
        If Preferencias.CheckBox2.Checked = True Then
            ' A space followed by six line breaks in total pushes the repeated header down from
            ' the top of the detail page.
            printdoc2 = " " & Environment.NewLine

            printdoc2 = printdoc2 & Environment.NewLine
            printdoc2 = printdoc2 & Environment.NewLine
            printdoc2 = printdoc2 & Environment.NewLine
            printdoc2 = printdoc2 & Environment.NewLine
            printdoc2 = printdoc2 & Environment.NewLine

            printdoc2 = printdoc2 & "Programa Roda dentada" & Environment.NewLine
            printdoc2 = printdoc2 & String.Format("Version {0}", My.Application.Info.Version.ToString()) & Environment.NewLine
            printdoc2 = printdoc2 & "Licenciado para : " & cliente & Environment.NewLine & Environment.NewLine
            printdoc2 = printdoc2 & "Arquivo                 : " & caminho & nomearq & Environment.NewLine
            printdoc2 = printdoc2 & "Data/hora da impressão  : " & DateTime.Now.ToString()
            printdoc2 = printdoc2 & Environment.NewLine & Environment.NewLine

            printdoc2 = printdoc2 & "-----------------------------------------------------------------" & Environment.NewLine
            printdoc2 = printdoc2 & Environment.NewLine

            printdoc2 = printdoc2 & "Informações detalhadas " & Environment.NewLine

            printdoc2 = printdoc2 & Environment.NewLine

            ' The second gear's factors are printed here even when Roda2sim is unchecked, so they
            ' show whatever values the shared variables hold.
            printdoc2 = printdoc2 & "Fator Dedendum roda1    : " & FormatNumber(FPD, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Fator Dedendum roda2    : " & FormatNumber(FPD2, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Fator Addendum roda1    : " & FormatNumber(AD1, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Fator Addendum roda2    : " & FormatNumber(AD2, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Folga engrenamento Roda1    : " & FormatNumber(FE1, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Folga engrenamento Roda2    : " & FormatNumber(FE2, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Ângulo de pressão frontal   : " & FormatNumber(apf, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Passo circular              : " & FormatNumber(passo, casa, , , False) & Environment.NewLine
            ' FormatNumber first turns the text box contents into a number, so MFc and passofc
            ' must hold numeric text in the current culture or the conversion throws.
            printdoc2 = printdoc2 & "Módulo frontal              : " & FormatNumber(Folha1.MFc.Text, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Passo frontal               : " & FormatNumber(Folha1.passofc.Text, casa, , , False) & Environment.NewLine
            ' The involute of the pressure angle is shown with a fixed 10 decimals instead of
            ' casa, because it is a small number. For 20 degrees it is about 0.0149, and a low
            ' casa would round away most of it.
            printdoc2 = printdoc2 & "Evolvente âng. pressão      : " & FormatNumber(evoalfa, 10, , , False) & Environment.NewLine
            ' Both helix leads are printed here without the Beta > 0 check used on the first page,
            ' so a spur gear shows whatever passohel1 and passohel2 hold.
            printdoc2 = printdoc2 & "Passo da hélice roda 1      : " & FormatNumber(passohel1, casa, , , False) & Environment.NewLine
            printdoc2 = printdoc2 & "Passo da hélice roda 2      : " & FormatNumber(passohel2, casa, , , False) & Environment.NewLine

        End If

    End Sub
End Module
