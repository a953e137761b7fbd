' Saves the Sem_fim_e_Coroa form to a plain text file at caminhosf joined with nomesf, with one
' value per line and no labels, so each value is identified only by its position. Text boxes are
' written verbatim and the single radio button as "1" or "0". Thirty-eight constant "1" lines
' close the file, and salvofinal is then set to 1.
Imports System.IO

Module Grava_arquivo_semfim


    Public Sub Gravar_arquivo_sf()

        ' File.CreateText overwrites any existing file with this name. No separator is inserted,
        ' so caminhosf must end with one.
        Using sw As StreamWriter = File.CreateText(caminhosf & nomesf)
            ' This sequence defines the file format, and any code that reads the file must take
            ' the values in the same order. A line break typed into any box would shift all later
            ' values.
            sw.WriteLine(Sem_fim_e_Coroa.Relacaoc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.ECc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.Nentradasc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.Alfac.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DPSFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DESFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DISFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.PASSOSFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.EFSFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.F1SFC.Text)
            sw.WriteLine(Sem_fim_e_Coroa.F2SFC.Text)
            sw.WriteLine(Sem_fim_e_Coroa.Passoc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.Mfc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DECOc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DPCOROAc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DICOc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.PASSOCOc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.ZCOROAc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.BETACOROAc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.Mnc.Text)
            ' This is the only option control saved. It goes to the 21st line as "1" when checked
            ' and "0" otherwise.
            If Sem_fim_e_Coroa.RadioButton1.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            sw.WriteLine(Sem_fim_e_Coroa.PASSOSFNC.Text)
            sw.WriteLine(Sem_fim_e_Coroa.AXAP2c.Text)
            sw.WriteLine(Sem_fim_e_Coroa.CUSFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.DMCc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.PassoCOFc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.SSOCOROAc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.LUCc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.LUSCc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.RCc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.XCOROAC.Text)
            sw.WriteLine(Sem_fim_e_Coroa.ECCc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.TextBox1.Text)
            sw.WriteLine(Sem_fim_e_Coroa.TextBox2.Text)

            sw.WriteLine(Sem_fim_e_Coroa.EFSFNc.Text)
            sw.WriteLine(Sem_fim_e_Coroa.AXAP2Fc.Text)

            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")
            sw.WriteLine("1")

            sw.Flush()
        End Using

        ' An exception leaves the Using block before this assignment, so the flag is set only when
        ' every write and the close succeeded.
        salvofinal = 1

    End Sub


End Module
