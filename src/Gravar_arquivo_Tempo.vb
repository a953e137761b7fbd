''' <summary>
''' Writes a cutting-time report for hobbing to a text file. Every value is taken from the
''' Tempo_Caracol form as text already shown there, and nothing is recomputed here. The single
''' procedure first turns radio buttons and check boxes into Portuguese labels. It then writes, in a
''' fixed order, the header, gear data, hob data, process options, data for each pass and the time
''' results. The time fields on the form must already be filled, because empty boxes are written out
''' as empty values. The report goes to caminhoTempo &amp; nomeTempo, while its header names the
''' project file caminho &amp; nomearq.
''' </summary>
Module Gravar_arquivo_Tempo

    Sub Gravar_arquivo_Tempo_1()
        Dim senderdir As String 'Sentido da hélice da engrenagem
        Dim senfres As String   'Sentido da hélice da fresa
        Dim tipo As String      'Tipo de usinagem
        Dim apro2p As String    'Aproximação da 2a. passada


        ' Each label starts as a single space, so its report line is still written when no option
        ' in its group is checked.
        senderdir = " "
        senfres = " "
        tipo = " "
        apro2p = " "

        If Tempo_Caracol.RadioButton1.Checked = True Then
            senderdir = "Direita"
        End If
        ' If both buttons of a pair were checked, this later test wins and the label becomes
        ' Esquerda. If neither is checked, the space default remains.
        If Tempo_Caracol.RadioButton2.Checked = True Then
            senderdir = "Esquerda"
        End If

        If Tempo_Caracol.RadioButton11.Checked = True Then
            senfres = "Direita"
        End If
        If Tempo_Caracol.RadioButton12.Checked = True Then
            senfres = "Esquerda"
        End If

        ' A check box has only two states, so unlike the helix labels, tipo and apro2p always end
        ' up with real text.
        If Tempo_Caracol.CheckBox1.Checked = True Then
            tipo = "Usinagem em 2 passadas"
        Else
            tipo = "Usinagem em 1 passada"
        End If

        If Tempo_Caracol.CheckBox2.Checked = True Then
            apro2p = "Aproximação da 2a. passada baseada na profundidade da primeira passada"
        Else
            apro2p = "Aproximação da 2a. passada baseada no diâmetro externo da engrenagem"
        End If


        ' ================ Engrenagens ============================

        ' abre o arquivo p/ gravar no disco 
        Using sw As IO.StreamWriter = IO.File.CreateText(caminhoTempo & nomeTempo)

            ' Escreve um texto 
            sw.WriteLine(String.Format("Version {0}", My.Application.Info.Version.ToString()))        'Escreve a versão atual do programa
            ' The file was opened with File.CreateText, which replaces any existing file of the
            ' same name. The Using block closes the file even if a WriteLine throws.
            sw.WriteLine("Licenciado para         : " + cliente)
            ' Because & binds looser than +, this line reads as (label + caminho) & nomearq, which
            ' produces the same joined text.
            sw.WriteLine("Arquivo                 : " + caminho & nomearq)
            ' Date and time use the current culture's default format, so the report text changes
            ' with the regional settings.
            sw.WriteLine("Data/hora da impressão  : " + System.DateTime.Now.ToString())
            sw.WriteLine(" ")
            sw.WriteLine("Estudo de tempo de corte")
            sw.WriteLine("  ")
            sw.WriteLine("Dados da Engrenagem")
            ' Values are written from each box's Text, so units and decimal format are whatever
            ' the form displays.
            sw.WriteLine("Módulo                                    : " + Tempo_Caracol.MnTCc.Text)
            sw.WriteLine("Número de dentes                          : " + Tempo_Caracol.ZTCc.Text)
            sw.WriteLine("Ângulo de pressão                         : " + Tempo_Caracol.AlfaTCc.Text)
            sw.WriteLine("Ângulo de hélice                          : " + Tempo_Caracol.BetaTCc.Text)
            sw.WriteLine("Sentido da hélice                         : " + senderdir)
            sw.WriteLine("Comprimento de corte                      : " + Tempo_Caracol.TextBox2.Text)
            sw.WriteLine("Diâmetro externo                          : " + Tempo_Caracol.DeTCc.Text)
            sw.WriteLine("Diâmetro interno                          : " + Tempo_Caracol.DiTCc.Text)
            sw.WriteLine("Profundidade de Corte                     : " + Tempo_Caracol.TextBox18.Text)
            sw.WriteLine(" ")
            sw.WriteLine("Dados do Cortador Caracol")
            sw.WriteLine("Diâmetro externo                          : " + Tempo_Caracol.TextBox17.Text)
            sw.WriteLine("Número de entradas                        : " + Tempo_Caracol.TextBox4.Text)
            sw.WriteLine("Sentido da hélice                         : " + senfres)
            sw.WriteLine(" ")
            sw.WriteLine("Opções do processo")
            sw.WriteLine(tipo)
            sw.WriteLine(apro2p)
            sw.WriteLine(" ")
            sw.WriteLine("Dados da Primeira Passada")
            sw.WriteLine("Profundidade                              : " + Tempo_Caracol.TextBox9.Text)
            sw.WriteLine("RPM                                       : " + Tempo_Caracol.TextBox3.Text)
            sw.WriteLine("Avanço (mm/rev)                           : " + Tempo_Caracol.TextBox5.Text)
            sw.WriteLine("Distância de segurança no inicio do corte : " + Tempo_Caracol.TextBox21.Text)
            sw.WriteLine("Distância de aproximação                  : " + Tempo_Caracol.TextBox11.Text)
            sw.WriteLine("Distância de saída                        : " + Tempo_Caracol.TextBox12.Text)
            sw.WriteLine("Distancia de segurança final              : " + Tempo_Caracol.TextBox23.Text)
            sw.WriteLine(" ")
            ' The second-pass block is written even when CheckBox1 selects a single pass; its
            ' fields then hold whatever the form currently shows.
            sw.WriteLine("Dados da Segunda Passada")
            sw.WriteLine("Profundidade                              : " + Tempo_Caracol.TextBox10.Text)
            sw.WriteLine("RPM                                       : " + Tempo_Caracol.TextBox15.Text)
            sw.WriteLine("Avanço (mm/rev)                           : " + Tempo_Caracol.TextBox16.Text)
            sw.WriteLine("Distância de segurança no inicio do corte : " + Tempo_Caracol.TextBox22.Text)
            sw.WriteLine("Distância de aproximação                  : " + Tempo_Caracol.TextBox14.Text)
            sw.WriteLine("Distância de saída                        : " + Tempo_Caracol.TextBox13.Text)
            sw.WriteLine("Distancia de segurança final              : " + Tempo_Caracol.TextBox24.Text)

            sw.WriteLine(" ")
            sw.WriteLine("Tempo de Corte")
            sw.WriteLine("Primeira Passada")
            sw.WriteLine("Em Minutos                                : " + Tempo_Caracol.M1p.Text)
            sw.WriteLine("Em Segundos                               : " + Tempo_Caracol.S1p.Text)
            sw.WriteLine("Em HMS (Horas Minutos Segundos)           : " + Tempo_Caracol.HMS1p.Text)

            sw.WriteLine(" ")
            sw.WriteLine("Segunda Passada")
            sw.WriteLine("Em Minutos                                : " + Tempo_Caracol.M2p.Text)
            sw.WriteLine("Em Segundos                               : " + Tempo_Caracol.S2p.Text)
            sw.WriteLine("Em HMS (Horas Minutos Segundos)           : " + Tempo_Caracol.HMS2p.Text)
            sw.WriteLine(" ")
            ' The total time is copied from Mt, St and HMSt; it is not summed here from the two
            ' passes.
            sw.WriteLine("Tempo Total de Corte")
            sw.WriteLine("Em Minutos                                : " + Tempo_Caracol.Mt.Text)
            sw.WriteLine("Em Segundos                               : " + Tempo_Caracol.St.Text)
            sw.WriteLine("Em HMS (Horas Minutos Segundos)           : " + Tempo_Caracol.HMSt.Text)

            sw.WriteLine(" ")

            ' descarrega os dados 
            sw.Flush()

        End Using ' fecha automaticamente o arquivo e libera recursos 

    End Sub
End Module
