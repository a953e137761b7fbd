' Writes the gear data sheet as plain text to caminho & nomearqtxt, replacing any file with that
' name. The block for gear 1 is always written. The block for gear 2 follows only when
' Folha1.Roda2sim is checked, and a detailed block of factors and pitches only when
' Preferencias.CheckBox2 is checked. Values come from two sources: Folha1 text boxes, copied as
' shown, and module-level numbers such as DE1, W1 or chang1, which are formatted here with casa
' decimals. Those numbers must therefore be computed before this procedure is called.
#Region "Imports"

Imports System.IO
Imports System.Security.AccessControl
#End Region

Module Gravar_arquivo_texto

    Sub Gravar_arquivo_Texto_1()
        ' ================ Engrenagens ============================

        ' abre o arquivo p/ gravar no disco 
        Using sw As IO.StreamWriter = IO.File.CreateText(caminho & nomearqtxt)

            ' Escreve um texto 
            sw.WriteLine("Programa Roda dentada")
            ' The header matches the one in the time report, repeating the licensee, the project
            ' file path and a timestamp in the current culture's format.
            sw.WriteLine(String.Format("Version {0}", My.Application.Info.Version.ToString()))        'Escreve a versão atual do programa
            sw.WriteLine("Licenciado para         : " + cliente)
            sw.WriteLine("Arquivo                 : " + caminho & nomearq)
            sw.WriteLine("Data/hora da impressão  : " + System.DateTime.Now.ToString())
            sw.WriteLine(" ")
            sw.WriteLine("Engrenagem                     : Roda1 ")
            sw.WriteLine("Módulo                         : " & Folha1.MNc.Text)
            sw.WriteLine("Número de dentes               : " & Folha1.Z1c.Text)
            sw.WriteLine("angulo de pressão              : " & Folha1.Alfac.Text)
            sw.WriteLine("Ângulo de helice               : " & Folha1.Betac.Text)
            sw.WriteLine("Distância entre centros        : " & Folha1.ECc.Text)
            sw.WriteLine("Fator de correção X            : " & Folha1.X1c.Text)
            sw.WriteLine("Diâmetro externo               : " & Folha1.DE1c.Text)
            sw.WriteLine("Diâmetro primitivo             : " & Folha1.DP1c.Text)
            sw.WriteLine("Diâmetro interno               : " & Folha1.DI1c.Text)
            ' Tooth height is derived here rather than read from the form. For DE1 = 54 and DI1 =
            ' 45 it is (54 - 45) / 2 = 4.5, shown with casa decimals.
            sw.WriteLine("Altura do dente                : " & FormatNumber((DE1 - DI1) / 2, casa, , , TriState.UseDefault))
            sw.WriteLine("Espessura circular             : " & Folha1.SSo1c.Text)
            sw.WriteLine("Espessura cordal cabeça        : " & Folha1.SSe1c.Text)
            sw.WriteLine("Diâmetro de base               : " & Folha1.DB1c.Text)
            sw.WriteLine("Raio do pé do dente            : " & Folha1.RP1c.Text)
            ' The fifth argument of FormatNumber sets digit grouping. UseDefault follows the
            ' regional settings, while TriState.False, used in later lines, writes no thousands
            ' separator.
            sw.WriteLine("Número de dentes a medir       : " & FormatNumber(NZ1, casa, , , TriState.UseDefault))
            sw.WriteLine("Medida sobre dentes            : " & FormatNumber(W1, casa, , , TriState.UseDefault))
            sw.WriteLine("Diametro do pino               : " & FormatNumber(Dpino1, casa, , , TriState.UseDefault))
            sw.WriteLine("Medida sobre pinos             : " & FormatNumber(MM1, casa, , , TriState.UseDefault))
            ' Helix pitch and the transverse chamfer angle apply only to helical gears, so these
            ' lines are left out when Beta = 0; a negative Beta also leaves them out.
            If Beta > 0 Then
                sw.WriteLine("Passo da hélice                : " & FormatNumber(passohel1, casa, , , TriState.False))
            End If
            ' Diainich1 is the same value Grau_recobr_1 uses as the tip diameter of gear 1 when
            ' RecobrSch is unchecked.
            sw.WriteLine("Diâmetro início chanfro        : " & FormatNumber(Diainich1, casa, , , TriState.False))

            sw.WriteLine("Ângulo do chanfro              : " & FormatNumber(chang1, casa, , , TriState.False))
            If Beta > 0 Then
                sw.WriteLine("Ângulo do chanfro Transversal  : " & FormatNumber(chang1transv, casa, , , TriState.False))
            End If
            sw.WriteLine("Comprimento do chanfro         : " & FormatNumber(comprch1, casa, , , TriState.False))
            sw.WriteLine("Esp. cabeça normal com chanfro : " & FormatNumber(SNK1, casa, , , TriState.False))
            ' The gear 2 block reuses the shared module, pressure angle, helix angle and center
            ' distance boxes; only the fields for each gear switch to the controls and variables
            ' ending in 2.
            If Folha1.Roda2sim.Checked = True Then
                printdoc = printdoc
                sw.WriteLine("-----------------------------------------------------------------")
                sw.WriteLine(" ")
                sw.WriteLine("Engrenagem                     : Roda2")
                sw.WriteLine("Módulo                         : " & Folha1.MNc.Text)
                sw.WriteLine("Número de dentes               : " & Folha1.Z2c.Text)
                sw.WriteLine("angulo de pressão              : " & Folha1.Alfac.Text)
                sw.WriteLine("Ângulo de helice               : " & Folha1.Betac.Text)
                sw.WriteLine("Distância entre centros        : " & Folha1.ECc.Text)
                sw.WriteLine("Fator de correção X            : " & Folha1.X2c.Text)
                sw.WriteLine("Diâmetro externo               : " & Folha1.DE2c.Text)
                sw.WriteLine("Diâmetro primitivo             : " & Folha1.DP2c.Text)
                sw.WriteLine("Diâmetro interno               : " & Folha1.DI2c.Text)
                ' Tooth height for gear 2 is derived the same way as for gear 1, as (DE2 - DI2) /
                ' 2.
                sw.WriteLine("Altura do dente                : " & FormatNumber((DE2 - DI2) / 2, casa, , , TriState.UseDefault))
                sw.WriteLine("Espessura circular             : " & Folha1.SSo2c.Text)
                sw.WriteLine("Espessura cordal cabeça        : " & Folha1.SSe2c.Text)
                sw.WriteLine("Diâmetro de base               : " & Folha1.DB2c.Text)
                sw.WriteLine("Raio do pé do dente            : " & Folha1.RP2c.Text)
                sw.WriteLine("Número de dentes a medir       : " & FormatNumber(NZ2, casa, , , TriState.UseDefault))
                sw.WriteLine("Medida sobre dentes            : " & FormatNumber(W2, casa, , , TriState.UseDefault))
                sw.WriteLine("Diametro do pino               : " & FormatNumber(Dpino2, casa, , , TriState.UseDefault))
                sw.WriteLine("Medida sobre pinos             : " & FormatNumber(MM2, casa, , , TriState.UseDefault))
                If Beta > 0 Then
                    sw.WriteLine("Passo da hélice                : " & FormatNumber(passohel2, casa, , , TriState.False))
                End If
                sw.WriteLine("Diâmetro início chanfro        : " & FormatNumber(Diainich2, casa, , , TriState.False))
                sw.WriteLine("Ângulo do chanfro              : " & FormatNumber(chang2, casa, , , TriState.False))
                If Beta > 0 Then
                    sw.WriteLine("Ângulo do chanfro Transversal  : " & FormatNumber(chang2transv, casa, , , TriState.False))
                End If
                sw.WriteLine("Comprimento do chanfro         : " & FormatNumber(comprch2, casa, , , TriState.False))
                sw.WriteLine("Esp. cabeça normal com chanfro : " & FormatNumber(SNK2, casa, , , TriState.False))
            End If
            ' The detailed block prints the factors for both gears even when Roda2sim is
            ' unchecked. It also prints both helix pitches without the Beta test used above.
            If Preferencias.CheckBox2.Checked = True Then

                sw.WriteLine(" ")
                sw.WriteLine("-----------------------------------------------------------------")
                sw.WriteLine(" ")
                sw.WriteLine("Informações detalhadas ")
                sw.WriteLine(" ")
                sw.WriteLine("Fator Dedendum roda1    : " + FormatNumber(FPD, casa, , , TriState.False))
                sw.WriteLine("Fator Dedendum roda2    : " + FormatNumber(FPD2, casa, , , TriState.False))
                sw.WriteLine("Fator Addendum roda1    : " + FormatNumber(AD1, casa, , , TriState.False))
                sw.WriteLine("Fator Addendum roda2    : " + FormatNumber(AD2, casa, , , TriState.False))
                sw.WriteLine("Folga engrenamento Roda1    : " + FormatNumber(FE1, casa, , , TriState.False))
                sw.WriteLine("Folga engrenamento Roda2    : " + FormatNumber(FE2, casa, , , TriState.False))
                sw.WriteLine("Ângulo de pressão frontal   : " + FormatNumber(apf, casa, , , TriState.False))
                sw.WriteLine("Passo circular              : " + FormatNumber(passo, casa, , , TriState.False))
                ' These two lines take the text of MFc and passofc and convert it back to a
                ' number, so the boxes must hold numeric text valid in the current culture or the
                ' conversion throws.
                sw.WriteLine("Módulo frontal              : " + FormatNumber(Folha1.MFc.Text, casa, , , TriState.False))
                sw.WriteLine("Passo frontal               : " + FormatNumber(Folha1.passofc.Text, casa, , , TriState.False))
                ' The involute of the pressure angle is printed with a fixed 10 decimals instead
                ' of casa. A small value such as inv 20° ≈ 0.0149 would keep few significant
                ' digits at a low decimal count.
                sw.WriteLine("Evolvente âng. pressão      : " + FormatNumber(evoalfa, 10, , , TriState.False))
                sw.WriteLine("Passo da hélice roda 1      : " + FormatNumber(passohel1, casa, , , TriState.False))
                sw.WriteLine("Passo da hélice roda 2      : " + FormatNumber(passohel2, casa, , , TriState.False))
                sw.Flush()
            End If

        End Using ' fecha automaticamente o arquivo e libera recursos 

    End Sub

End Module
