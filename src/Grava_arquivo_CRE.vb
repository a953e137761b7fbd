Module Grava_arquivo_CRE

    Sub Gravar_arquivo_CRE()

        ' CreateText replaces any saved file of the same name. The path is joined with no
        ' separator, so caminhocre must end with one.
        Using sw As System.IO.StreamWriter = System.IO.File.CreateText(caminhocre & nomecre)

            ' Lines carry no field names, so each value is identified only by its position.
            ' The order and count of these lines make up the file layout. A text value
            ' containing a line break would shift every later field.
            sw.WriteLine(Cremalheira_1.MNcpc.Text) 'modulo
            sw.WriteLine(Cremalheira_1.Z1cpc.Text) ' N° de dentes da Cremalheira
            sw.WriteLine(Cremalheira_1.Z2cpc.Text) 'N° de dentes do pinhão
            sw.WriteLine(Cremalheira_1.Alfacpc.Text) ' Angulo de pressão
            sw.WriteLine(Cremalheira_1.Betacpc.Text) ' Angulo de hélice
            sw.WriteLine(Cremalheira_1.ECcpc.Text) ' Distancia entre eixos de centros
            sw.WriteLine(Cremalheira_1.Almacpc.Text) ' modificação de perfil
            sw.WriteLine(Cremalheira_1.X1cpc.Text) 'Fator de amplitude da engrenagem Cremalheira
            sw.WriteLine(Cremalheira_1.X2cpc.Text) 'Fator de amplitude da engrenagem pinhão
            sw.WriteLine(Cremalheira_1.FPDcpc.Text) 'Fator dedendun Cremalheira
            sw.WriteLine(Cremalheira_1.FPD2cpc.Text) 'Fator dedendun pinhão
            sw.WriteLine(Cremalheira_1.AD1cpc.Text) 'Fator Adendun Cremalheira
            sw.WriteLine(Cremalheira_1.AD2cpc.Text) ' Fator Adendun pinhão
            sw.WriteLine(Cremalheira_1.FE1cpc.Text) 'folga de engrenamento Cremalheira
            sw.WriteLine(Cremalheira_1.FE2cpc.Text) 'folga de engrenamento pinhão
            sw.WriteLine(Cremalheira_1.FRPcpc.Text) 'fator de alívio do raio de pé de dente
            sw.WriteLine(Cremalheira_1.CompEngcpc.Text)
            sw.WriteLine(Cremalheira_1.casacpc.Text) 'Casa decimais dos resultados

            sw.WriteLine(Cremalheira_1.Hcpc.Text) ' Altura total
            sw.WriteLine(Cremalheira_1.HPcpc.Text) 'Altura da diametro primitivo
            sw.WriteLine(Cremalheira_1.HRcpc.Text) 'Altura da raiz do dente

            sw.WriteLine(Cremalheira_1.DE2cpc.Text) 'Diametro externo
            sw.WriteLine(Cremalheira_1.DP2cpc.Text) 'Diametro primitivo
            sw.WriteLine(Cremalheira_1.DI2cpc.Text) 'Diametro interno
            sw.WriteLine(Cremalheira_1.DPdeslo2cpc.Text) 'Diametro primitivo deslocado

            sw.WriteLine(Cremalheira_1.SSo1cpc.Text) 'espessura do dente da cremalheira
            sw.WriteLine(Cremalheira_1.SSo2cpc.Text) 'espessura do dente do Pinhão
            sw.WriteLine(Cremalheira_1.SSe1cpc.Text) 'espessura cordal da cabeça cremalheira
            sw.WriteLine(Cremalheira_1.SSe2cpc.Text) 'espessura cordal da cabeça Pinhão
            sw.WriteLine(Cremalheira_1.Diainich2cpc.Text)
            sw.WriteLine(Cremalheira_1.chang2cpc.Text)
            sw.WriteLine(Cremalheira_1.DB2cpc.Text) 'diâmetro de base  do Pinhão
            sw.WriteLine(Cremalheira_1.RP1cpc.Text) 'raio de pé da Cremalheira
            sw.WriteLine(Cremalheira_1.RP2cpc.Text) 'raio de pé do Pinhão
            sw.WriteLine(Cremalheira_1.Dpino1cpc.Text) 'Diametro do pino da Cremalheira
            sw.WriteLine(Cremalheira_1.Dpino2cpc.Text) 'Diametro do pino do Pinhão
            sw.WriteLine(Cremalheira_1.MM1cpc.Text) 'medida sobre pino da cremalheira 
            sw.WriteLine(Cremalheira_1.MM2cpc.Text) 'medida sobre pino do Pinhão
            sw.WriteLine(Cremalheira_1.NZ2cpc.Text) 'Numero de denes para medição do Pinhão
            sw.WriteLine(Cremalheira_1.W2cpc.Text) 'Valor de medida sobre dentes do Pinhão

            sw.WriteLine(Cremalheira_1.apfcpc.Text) ' Angulo de pressão frontal
            sw.WriteLine(Cremalheira_1.passocpc.Text) ' Passo circular
            sw.WriteLine(Cremalheira_1.MFcpc.Text) 'Modulo frontal
            sw.WriteLine(Cremalheira_1.passofcpc.Text) 'Passo frontal

            sw.WriteLine(Cremalheira_1.FInt1cpc.Text)
            sw.WriteLine(Cremalheira_1.FInt2cpc.Text)
            sw.WriteLine(Cremalheira_1.SSo1Tcpc.Text) 'espessura frontal cremalheira
            sw.WriteLine(Cremalheira_1.SSo2Tcpc.Text) 'espessura frontal Pinhão

            'Reservado para futuras implementações

            sw.WriteLine("1")
            ' The seven placeholder lines bring the file to 55 lines in total.
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.Flush()

        End Using

        ' The flag is set only after the file has been fully written. If creating or writing
        ' the file throws, salvofinalcre keeps its earlier value.
        salvofinalcre = 1

    End Sub

End Module
