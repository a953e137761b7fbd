' Writes a readable report of the Sem_fim_e_Coroa form to caminhosf joined with nomearqSFtxt,
' separate from the positional data file written by Gravar_arquivo_sf. A header gives the program
' version, cliente, the data file path and the print time. Each value then follows a fixed
' Portuguese label, and most labels are padded with spaces so the colons line up in a monospaced
' view. The values are grouped under a general section, the Sem Fim, the Coroa and a clearance
' analysis. Values are copied from the text boxes unchanged, so units and decimal formatting are
' whatever the form shows. Unlike the data writer, it sets no saved flag.
Imports System.IO


Module Gravar_arquivo_Texto_SF

    Public Sub Gravar_arquivo_Texto_SF_1()

        ' The report file is overwritten on each call, and the path is joined without adding a
        ' separator.
        Using sw As StreamWriter = File.CreateText(caminhosf & nomearqSFtxt)
            sw.WriteLine("Programa Roda dentada V2 - Sem fim e Coroa")
            ' The version is read from the running assembly's metadata, so the report records
            ' which build produced it.
            sw.WriteLine(String.Format("Version {0}", My.Application.Info.Version.ToString))
            sw.WriteLine("Licenciado para         : " & cliente)
            ' Names the data file that Gravar_arquivo_sf writes from caminhosf and nomesf, so the
            ' report points to the data it describes.
            sw.WriteLine("Arquivo                 : " & caminhosf & nomesf)
            ' DateTime.Now.ToString() uses local time and the current culture's date format, so
            ' the stamp's layout depends on the machine's settings.
            sw.WriteLine("Data/hora da impressão  : " & System.DateTime.Now.ToString())
            ' Spacer lines hold a single space rather than being empty.
            sw.WriteLine(" ")
            sw.WriteLine("Dados Gerais")

            sw.WriteLine("Relação de transmissão               : " & Sem_fim_e_Coroa.Relacaoc.Text)
            sw.WriteLine("Entre centros teórico                : " & Sem_fim_e_Coroa.ECc.Text)
            ' Two distance values are listed, the theoretical one from ECc and the real one from
            ' ECCc, so the report shows both side by side.
            sw.WriteLine("Entre centros Real                   : " & Sem_fim_e_Coroa.ECCc.Text)
            sw.WriteLine("Ângulo de pressão                    : " & Sem_fim_e_Coroa.Alfac.Text)
            sw.WriteLine("Módulo frontal                       : " & Sem_fim_e_Coroa.Mfc.Text)
            sw.WriteLine("Passo Frontal                        : " & Sem_fim_e_Coroa.Passoc.Text)


            sw.WriteLine(" ")
            sw.WriteLine("Dados do Sem Fim ")
            sw.WriteLine(" ")
            sw.WriteLine("Passo Frontal                        : " & Sem_fim_e_Coroa.PASSOSFc.Text)
            sw.WriteLine("Número de entradas                   : " & Sem_fim_e_Coroa.Nentradasc.Text)
            sw.WriteLine("Diâmetro externo                     : " & Sem_fim_e_Coroa.DESFc.Text)
            sw.WriteLine("Diâmetro primitivo                   : " & Sem_fim_e_Coroa.DPSFc.Text)
            sw.WriteLine("Diâmetro interno                     : " & Sem_fim_e_Coroa.DISFc.Text)

            sw.WriteLine("Espessura Normal no diâm. primitivo  : " & Sem_fim_e_Coroa.EFSFNc.Text)
            sw.WriteLine("Ângulo Normal do canal               : " & Sem_fim_e_Coroa.AXAP2c.Text)
            sw.WriteLine("Espessura Frontal no diâm. primitivo : " & Sem_fim_e_Coroa.EFSFc.Text)
            sw.WriteLine("Ângulo de pressão Frontal            : " & Sem_fim_e_Coroa.AXAP2Fc.Text)
            sw.WriteLine("Comprimento util do Sem Fim          : " & Sem_fim_e_Coroa.CUSFc.Text)

            sw.WriteLine(" ")
            sw.WriteLine("Dados da coroa ")
            sw.WriteLine(" ")
            sw.WriteLine("Módulo normal                        : " & Sem_fim_e_Coroa.Mnc.Text)
            sw.WriteLine("Número de dentes                     : " & Sem_fim_e_Coroa.ZCOROAc.Text)
            ' Alfac is printed again here, so the Coroa section repeats the value from the general
            ' section.
            sw.WriteLine("Ângulo de pressão                    : " & Sem_fim_e_Coroa.Alfac.Text)
            sw.WriteLine("Ângulo de hélice                     : " & Sem_fim_e_Coroa.BETACOROAc.Text)
            sw.WriteLine("Fator X correção da Coroa            : " & Sem_fim_e_Coroa.XCOROAC.Text)

            sw.WriteLine("Passo Normal                         : " & Sem_fim_e_Coroa.PASSOCOc.Text)
            sw.WriteLine("Passo Frontal                        : " & Sem_fim_e_Coroa.PassoCOFc.Text)
            sw.WriteLine("Espessura circular normal            : " & Sem_fim_e_Coroa.SSOCOROAc.Text)

            sw.WriteLine("Diâmetro Máximo da Coroa             : " & Sem_fim_e_Coroa.DMCc.Text)
            sw.WriteLine("Diâmetro Externo                     : " & Sem_fim_e_Coroa.DECOc.Text)
            sw.WriteLine("Diâmetro primitivo                   : " & Sem_fim_e_Coroa.DPCOROAc.Text)
            sw.WriteLine("Diâmetro Interno                     : " & Sem_fim_e_Coroa.DICOc.Text)

            sw.WriteLine("Largura útil da Coroa                : " & Sem_fim_e_Coroa.LUCc.Text)
            sw.WriteLine("Largura sugerida da Coroa            : " & Sem_fim_e_Coroa.LUSCc.Text)
            sw.WriteLine("Raio de alívio                       : " & Sem_fim_e_Coroa.RCc.Text)

            sw.WriteLine(" ")
            sw.WriteLine("Análise de folgas ")
            sw.WriteLine(" ")
            ' Both clearances are only reported as the form shows them; nothing here compares them
            ' with a limit.
            sw.WriteLine("Folga entre externo da cora e interno do sem fim  : " & Sem_fim_e_Coroa.F1SFC.Text)
            sw.WriteLine("Folga entre externo do sem fim e interno da coroa : " & Sem_fim_e_Coroa.F2SFC.Text)

            sw.Flush()
        End Using

    End Sub

End Module
