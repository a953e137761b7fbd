' Writes a plain-text printout of a rack-and-pinion calculation, built from a header, a rack
' section, a pinion section and an optional detailed section. Each value comes either from the
' displayed Text of Cremalheira_1 controls or from module-level numeric variables formatted with
' FormatNumber to casapc decimals. For both sources to hold consistent results, the calculation
' must have filled the form and the variables before this runs. The target is caminhocre &
' nomearqtxtcre, and it is replaced on every call.
Imports System.IO

Module Gravar_arquivo_texto_CRE

    '-------------------------------------------------
    ' Grava arquivo TXT após calculo para impressão
    '-------------------------------------------------
    Public Sub Gravar_arquivo_Texto_CRE_1()

        ' CreateText creates the file or truncates an existing one. Disposing the writer at End
        ' Using flushes it, so the output is complete even when the detailed block and its Flush
        ' are skipped.
        Using stream As StreamWriter = System.IO.File.CreateText(caminhocre & nomearqtxtcre)

            stream.WriteLine("Programa Roda dentada")

            ' Imprime a versão dinâmica
            stream.WriteLine($"Version {My.Application.Info.Version.ToString}")

            stream.WriteLine("Licenciado para         : " & cliente)
            ' This is the path of the saved calculation file (nomecre), not of the text report
            ' being written (nomearqtxtcre).
            stream.WriteLine("Arquivo                 : " & caminhocre & nomecre)
            ' DateTime.Now.ToString formats the date and time with the current culture's settings.
            stream.WriteLine("Data/hora da impressão  : " & DateTime.Now.ToString)
            stream.WriteLine(" ")

            stream.WriteLine("Engrenagem                     : Cremalheira ")
            stream.WriteLine("Módulo                         : " & Cremalheira_1.MNcpc.Text)
            stream.WriteLine("angulo de pressão              : " & Cremalheira_1.Alfacpc.Text)
            stream.WriteLine("Ângulo de helice               : " & Cremalheira_1.Betacpc.Text)
            stream.WriteLine("Distância entre centros        : " & Cremalheira_1.ECcpc.Text)
            stream.WriteLine("Fator de correção X            : " & Cremalheira_1.X1cpc.Text)
            stream.WriteLine("Altura Total                   : " & Cremalheira_1.Hcpc.Text)
            stream.WriteLine("Altura da linha primitiva      : " & Cremalheira_1.HPcpc.Text)
            stream.WriteLine("Altura da Raiz do dente        : " & Cremalheira_1.HRcpc.Text)
            ' Tooth height is half the gap between the outer and inner diameter variables. For
            ' example, DE1pc = 50 and DI1pc = 45 give 2.5, which is printed with casapc decimals.
            stream.WriteLine("Altura do dente                : " & FormatNumber((DE1pc - DI1pc) / 2, casapc))
            stream.WriteLine("Espessura do dente             : " & Cremalheira_1.SSo1cpc.Text)
            stream.WriteLine("Espessura cordal cabeça        : " & Cremalheira_1.SSe1cpc.Text)
            stream.WriteLine("Raio do pé do dente            : " & Cremalheira_1.RP1cpc.Text)
            ' These FormatNumber calls omit the grouping argument, so digit grouping follows
            ' regional defaults. The later calls that pass TriState.False print no thousands
            ' separators.
            stream.WriteLine("Diametro do pino               : " & FormatNumber(Dpino1pc, casapc))
            stream.WriteLine("Medida sobre pinos             : " & FormatNumber(MM1pc, casapc))

            printdoc = printdoc

            stream.WriteLine("-----------------------------------------------------------------")
            stream.WriteLine(" ")
            ' The pinion section repeats the shared inputs (module, angles, centre distance) from
            ' the same controls as the rack section, then adds the pinion-specific values.
            stream.WriteLine("Engrenagem                     : Pinhão")
            stream.WriteLine("Módulo                         : " & Cremalheira_1.MNcpc.Text)
            stream.WriteLine("Número de dentes               : " & Cremalheira_1.Z2cpc.Text)
            stream.WriteLine("angulo de pressão              : " & Cremalheira_1.Alfacpc.Text)
            stream.WriteLine("Ângulo de helice               : " & Cremalheira_1.Betacpc.Text)
            stream.WriteLine("Distância entre centros        : " & Cremalheira_1.ECcpc.Text)
            stream.WriteLine("Fator de correção X            : " & Cremalheira_1.X2cpc.Text)

            stream.WriteLine("Diâmetro externo               : " & Cremalheira_1.DE2cpc.Text)
            stream.WriteLine("Diâmetro primitivo             : " & Cremalheira_1.DP2cpc.Text)
            stream.WriteLine("Diâmetro interno               : " & Cremalheira_1.DI2cpc.Text)
            ' Same derivation as the rack height, using DE2pc and DI2pc.
            stream.WriteLine("Altura do dente                : " & FormatNumber((DE2pc - DI2pc) / 2, casapc))

            stream.WriteLine("Espessura circular             : " & Cremalheira_1.SSo2cpc.Text)
            stream.WriteLine("Espessura cordal cabeça        : " & Cremalheira_1.SSe2cpc.Text)

            stream.WriteLine("Diâmetro de base               : " & Cremalheira_1.DB2cpc.Text)
            stream.WriteLine("Raio do pé do dente            : " & Cremalheira_1.RP2cpc.Text)
            ' The tooth count is formatted with casapc decimals as well, so a count of 3 with
            ' casapc = 2 prints as 3 followed by two zero decimals.
            stream.WriteLine("Número de dentes a medir       : " & FormatNumber(NZ2pc, casapc))
            stream.WriteLine("Medida sobre dentes            : " & FormatNumber(W2pc, casapc))
            stream.WriteLine("Diametro do pino               : " & FormatNumber(Dpino2pc, casapc))
            stream.WriteLine("Medida sobre pinos             : " & FormatNumber(MM2pc, casapc))

            ' The helix lead appears only when Beta is greater than zero. With Beta = 0, or any
            ' negative value, the line is left out.
            If Beta > 0 Then
                stream.WriteLine("Passo da hélice                : " & FormatNumber(passohel2pc, casapc, , , TriState.False))
            End If

            ' The fifth FormatNumber argument, TriState.False, turns off digit grouping. For
            ' example, 1234.5 with casapc = 2 prints as 1234.50 with no separator.
            stream.WriteLine("Diâmetro início chanfro        : " & FormatNumber(Diainich2pc, casapc, , , TriState.False))
            stream.WriteLine("Ângulo do chanfro              : " & FormatNumber(chang2pc, casapc, , , TriState.False))

            ' The transverse chamfer angle follows the same Beta > 0 rule as the helix lead.
            If Beta > 0 Then
                stream.WriteLine("Ângulo do chanfro Transversal  : " & FormatNumber(chang2transvpc, casapc, , , TriState.False))
            End If


            stream.WriteLine("Comprimento do chanfro         : " & FormatNumber(comprch2pc, casapc, , , TriState.False))


            stream.WriteLine("Esp. cabeça normal com chanfro : " & FormatNumber(SNK2pc, casapc, , , TriState.False))

            'Opções para impressão detalhada
            If Preferencias.CheckBox2.Checked = True Then
                ' The detailed block is written only when CheckBox2 on Preferencias is checked.
                ' Otherwise the report ends after the chamfer thickness line.
                stream.WriteLine(" ")
                stream.WriteLine("-----------------------------------------------------------------")
                stream.WriteLine(" ")
                stream.WriteLine("Informações detalhadas ")
                stream.WriteLine(" ")
                stream.WriteLine("Fator Dedendum Cremalheira     : " & FormatNumber(FPDpc, casapc, , , TriState.False))
                stream.WriteLine("Fator Dedendum Pinhão          : " & FormatNumber(FPD2pc, casapc, , , TriState.False))
                stream.WriteLine("Fator Addendum Cremalheira     : " & FormatNumber(AD1pc, casapc, , , TriState.False))
                stream.WriteLine("Fator Addendum Pinhão          : " & FormatNumber(AD2pc, casapc, , , TriState.False))
                stream.WriteLine("Folga engrenamento Cremalheira : " & FormatNumber(FE1pc, casapc, , , TriState.False))
                stream.WriteLine("Folga engrenamento Pinhão      : " & FormatNumber(FE2pc, casapc, , , TriState.False))
                stream.WriteLine("Ângulo de pressão frontal      : " & FormatNumber(apfpc, casapc, , , TriState.False))
                stream.WriteLine("Passo circular                 : " & FormatNumber(passopc, casapc, , , TriState.False))
                ' FormatNumber converts the control's Text to a number using the current culture.
                ' Text that cannot be read as a number raises InvalidCastException before the line
                ' is written.
                stream.WriteLine("Módulo frontal                 : " & FormatNumber(Cremalheira_1.MFcpc.Text, casapc, , , TriState.False))
                stream.WriteLine("Passo frontal                  : " & FormatNumber(Cremalheira_1.passofcpc.Text, casapc, , , TriState.False))
                ' The involute of the pressure angle uses a fixed 10 decimals instead of casapc.
                stream.WriteLine("Evolvente âng. pressão         : " & FormatNumber(evoalfapc, 10, , , TriState.False))
                stream.WriteLine("Passo da hélice Cremalheira    : " & FormatNumber(passohel1pc, casapc, , , TriState.False))
                ' The pinion helix lead also appears in the main section when Beta > 0, so it may
                ' be printed twice.
                stream.WriteLine("Passo da hélice Pinhão         : " & FormatNumber(passohel2pc, casapc, , , TriState.False))
                stream.WriteLine("Espess. circ. frontal Cremal.  : " & FormatNumber(SSo1tpc, casapc, , , TriState.False))
                stream.WriteLine("Espess. circ. frontal Pinhão   : " & FormatNumber(SSo2tpc, casapc, , , TriState.False))
                stream.Flush()
            End If

        End Using

    End Sub


End Module
