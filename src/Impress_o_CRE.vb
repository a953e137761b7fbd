''' <summary>
''' Builds the plain-text report for a rack and pinion calculation in the shared strings
''' Definicoes.printdoc and Definicoes.printdoc2. Prepara_impressão_CRE_1 draws on two sources:
''' values already shown as text on the Cremalheira_1 form, and numbers held in Definicoes and
''' module-level fields, which are formatted to casapc decimals. The first string holds the rack
''' section followed by the pinion section. The second string is filled only when
''' Preferencias.CheckBox2 is checked, and it carries a detailed page. The page counters are set
''' before any check, so they are reset even when no report is built.
''' </summary>
Module Impressão_CRE
    Sub Prepara_impressão_CRE_1()
        ' The page number starts at 1 and the total page count is fixed at 2, whether or not the
        ' detailed second page is produced below.
        Definicoes.pageNum = 1
        Definicoes.totpag = 2
        ' An empty pinion outer diameter box is taken to mean no calculation has been done, so the
        ' routine warns and exits. The exit comes before the buffers are cleared, so any earlier
        ' report text remains in them.
        If Cremalheira_1.DE2cpc.Text = "" Then
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo de engrenagem para poder imprimir o relatório.")

            Exit Sub
        End If

        ' Both buffers are emptied so that this run rebuilds the report from scratch instead of
        ' appending to an earlier one. printdoc2 stays empty when the detailed page is not wanted.
        Definicoes.printdoc = ""
        Definicoes.printdoc2 = ""

        ' elemento 1
        ' dados iniciais 
        Definicoes.printdoc = "Programa Roda dentada - Módulo Cremalheira e Pinhão" & Environment.NewLine
        ' The version comes from the assembly information of the running application.
        Definicoes.printdoc = Definicoes.printdoc & String.Format("Version {0}", My.Application.Info.Version.ToString) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Licenciado para : " & cliente & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        ' Path and name are joined with no separator added, so caminhocre must already end with
        ' one.
        Definicoes.printdoc = Definicoes.printdoc & "Arquivo                 : " & caminhocre & nomecre & Environment.NewLine
        ' The date and time use the current culture's default format.
        Definicoes.printdoc = Definicoes.printdoc & "Data/hora da impressão  : " & DateTime.Now.ToString & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        ' Labels are padded with spaces to one width so the colons and values line up in a column.
        Definicoes.printdoc = Definicoes.printdoc & "Engrenagem                     : " & "Cremalheira " & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Módulo                         : " & Cremalheira_1.MNcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "angulo de pressão              : " & Cremalheira_1.Alfacpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de helice               : " & Cremalheira_1.Betacpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Distância entre centros        : " & Cremalheira_1.ECcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Fator de correção X            : " & Cremalheira_1.X1cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Altura Total                   : " & Cremalheira_1.Hcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Altura da linha primitiva      : " & Cremalheira_1.HPcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Altura da Raiz do dente        : " & Cremalheira_1.HRcpc.Text & Environment.NewLine
        ' Tooth height is half the difference between the outer and inner diameters held in
        ' Definicoes, not taken from the text boxes. For example, 54 and 45 give 4.5, shown with
        ' casapc decimals.
        Definicoes.printdoc = Definicoes.printdoc & "Altura do dente                : " & FormatNumber((Definicoes.DE1pc - Definicoes.DI1pc) / 2, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura circular             : " & Cremalheira_1.SSo1cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura cordal cabeça        : " & Cremalheira_1.SSe1cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Raio do pé do dente            : " & Cremalheira_1.RP1cpc.Text & Environment.NewLine
        ' Pin diameter and the measurement over pins come from numeric fields and are rounded by
        ' FormatNumber to casapc decimals.
        Definicoes.printdoc = Definicoes.printdoc & "Diametro do pino               : " & FormatNumber(Definicoes.Dpino1pc, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Medida sobre pinos             : " & FormatNumber(Definicoes.MM1pc, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine

        ' Separator line between the rack section and the pinion section.
        Definicoes.printdoc = Definicoes.printdoc & "-----------------------------------------------------------------" & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine

        'elemento 2
        ' dados iniciais 
        Definicoes.printdoc = Definicoes.printdoc & "Engrenagem                     : " & "Pinhão" & Environment.NewLine
        ' Module, pressure angle, helix angle and centre distance are read from the same boxes as
        ' in the rack section. Only the tooth count, correction X2 and the diameters come from
        ' pinion-specific boxes.
        Definicoes.printdoc = Definicoes.printdoc & "Módulo                         : " & Cremalheira_1.MNcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Número de dentes               : " & Cremalheira_1.Z2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "angulo de pressão              : " & Cremalheira_1.Alfacpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de helice               : " & Cremalheira_1.Betacpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Distância entre centros        : " & Cremalheira_1.ECcpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Fator de correção X            : " & Cremalheira_1.X2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro externo               : " & Cremalheira_1.DE2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro primitivo             : " & Cremalheira_1.DP2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro interno               : " & Cremalheira_1.DI2cpc.Text & Environment.NewLine
        ' The same height rule applies to the pinion: DE2pc 60 and DI2pc 51 give 4.5.
        Definicoes.printdoc = Definicoes.printdoc & "Altura do dente                : " & FormatNumber((Definicoes.DE2pc - Definicoes.DI2pc) / 2, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura circular             : " & Cremalheira_1.SSo2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura cordal cabeça        : " & Cremalheira_1.SSe2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro de base               : " & Cremalheira_1.DB2cpc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Raio do pé do dente            : " & Cremalheira_1.RP2cpc.Text & Environment.NewLine
        ' The number of teeth to measure goes through FormatNumber with casapc decimals like the
        ' lengths do. So 3 with casapc 3 prints as 3 followed by three zero decimals.
        Definicoes.printdoc = Definicoes.printdoc & "Número de dentes a medir       : " & FormatNumber(Definicoes.NZ2pc, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Medida sobre dentes            : " & FormatNumber(Definicoes.W2pc, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diametro do pino               : " & FormatNumber(Definicoes.Dpino2pc, Definicoes.casapc) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Medida sobre pinos             : " & FormatNumber(Definicoes.MM2pc, Definicoes.casapc) & Environment.NewLine
        ' Helix lead is listed only when Beta is greater than zero. With Beta at 0 or negative,
        ' the line is left out.
        If Beta > 0 Then
            ' The fifth FormatNumber argument, TriState.False, turns off digit grouping. So 1234.5
            ' with three decimals prints with no thousands separator.
            Definicoes.printdoc = Definicoes.printdoc & "Passo da hélice                : " & FormatNumber(passohel2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
        End If
        ' Chamfer start diameter, angle, length and head thickness are printed for every pinion,
        ' helical or not.
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro início chanfro        : " & FormatNumber(Diainich2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo do chanfro              : " & FormatNumber(chang2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
        ' The transverse chamfer angle follows the same Beta > 0 rule as the helix lead.
        If Beta > 0 Then
            Definicoes.printdoc = Definicoes.printdoc & "Ângulo do chanfro Transversal  : " & FormatNumber(chang2transvpc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
        End If
        Definicoes.printdoc = Definicoes.printdoc & "Comprimento do chanfro         : " & FormatNumber(comprch2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Esp. cabeça normal com chanfro : " & FormatNumber(SNK2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine


        'elemento 3

        If Preferencias.CheckBox2.Checked = True Then
            ' This detailed page is built only when Preferencias.CheckBox2 is checked. It opens
            ' with a space and six line breaks in all, pushing the repeated title block down the
            ' page.
            Definicoes.printdoc2 = " " & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            ' The header is repeated so the second page shows the program, licence, file and print
            ' time on its own.
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Programa Roda dentada - Módulo Cremalheira e Pinhão" & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & String.Format("Version {0}", My.Application.Info.Version.ToString) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Licenciado para : " & cliente & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Arquivo                 : " & caminhocre & nomecre & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Data/hora da impressão  : " & DateTime.Now.ToString & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "-----------------------------------------------------------------" & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Informações detalhadas " & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & Environment.NewLine
            ' Dedendum, addendum and backlash factors are the values held in memory, such as those
            ' set by Ler_arquivo_CRE, each shown with casapc decimals.
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Fator Dedendum Cremalheira     : " & FormatNumber(FPDpc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Fator Dedendum Pinhão          : " & FormatNumber(FPD2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Fator Addendum Cremalheira     : " & FormatNumber(AD1pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Fator Addendum Pinhão          : " & FormatNumber(AD2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Folga engrenamento Cremalheira : " & FormatNumber(FE1pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Folga engrenamento Pinhão      : " & FormatNumber(FE2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Ângulo de pressão frontal      : " & FormatNumber(apfpc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Passo circular                 : " & FormatNumber(passopc, Definicoes.casapc, , , TriState.False) & Environment.NewLine
            ' Front module and front pitch are converted from the form's text by FormatNumber, so
            ' those boxes must hold text that converts to a number or the call throws. Their
            ' precision comes from Definicoes.casa rather than casapc.
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Módulo frontal                 : " & FormatNumber(Cremalheira_1.MFcpc.Text, Definicoes.casa, , , TriState.False) & Environment.NewLine
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Passo frontal                  : " & FormatNumber(Cremalheira_1.passofcpc.Text, Definicoes.casa, , , TriState.False) & Environment.NewLine
            ' The involute of the pressure angle always uses 10 decimals whatever casapc is, so a
            ' small value such as 0.0149043797 keeps its significant digits.
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Evolvente âng. pressão         : " & FormatNumber(evoalfapc, 10, , , TriState.False) & Environment.NewLine
            ' Unlike on the first page, the helix lead here is printed without checking Beta.
            Definicoes.printdoc2 = Definicoes.printdoc2 & "Passo da hélice Pinhão         : " & FormatNumber(passohel2pc, Definicoes.casapc, , , TriState.False) & Environment.NewLine

        End If

    End Sub

End Module
