' Saves the state of the Invo form into a plain text file with one value per line and no labels,
' so a value is identified only by its position. Gravar_arquivo_invo writes nomearq first, then
' each check box and radio button as "1" or "0", each text box verbatim, each combo box as "0" or
' "1", and then a run of constant "1" lines. After the file is closed it sets salvofinalinvo to 1.
' Any code that reads the file back depends on this exact order, so adding, removing or moving a
' field here shifts every later position.
Imports System.IO

Module Grava_arquivo_invo_r1

    Public Sub Gravar_arquivo_invo()

        ' File.CreateText creates the file or truncates an existing one, so each save replaces the
        ' previous contents. No separator is inserted between caminhoinvo and nomeinvo, so
        ' caminhoinvo must end with one for the file to land inside that folder.
        Using sw As StreamWriter = File.CreateText(caminhoinvo & nomeinvo)
            sw.WriteLine(nomearq)

            ' Boolean controls are stored as "1" when checked and "0" otherwise, not as
            ' True/False.
            If Invo.DesbdiscoCheckBox1.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RBF161desb.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RBF162desb.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RBDiscodesb.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            If Invo.RBF161.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RBF162.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RBdisco.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            ' Text boxes are written exactly as they stand, with no trimming or number check, so
            ' an empty box gives an empty line. A line break typed into a box would spread its
            ' value over several lines and shift every later value.
            sw.WriteLine(Invo.DferrDc.Text)
            sw.WriteLine(Invo.LferrDc.Text)
            sw.WriteLine(Invo.RcferrDc.Text)

            sw.WriteLine(Invo.RPMdesbc.Text)
            sw.WriteLine(Invo.AVANCOdesbc.Text)

            sw.WriteLine(Invo.Dferrc.Text)
            sw.WriteLine(Invo.Lferrc.Text)
            sw.WriteLine(Invo.Rcferrc.Text)

            sw.WriteLine(Invo.RPMacabc.Text)
            sw.WriteLine(Invo.AVANCOacabc.Text)

            sw.WriteLine(Invo.Dlimusic.Text)
            sw.WriteLine(Invo.DUIc.Text)
            sw.WriteLine(Invo.FolgaRCc.Text)
            sw.WriteLine(Invo.Distsegc.Text)
            sw.WriteLine(Invo.Compr_rodac.Text)

            sw.WriteLine(Invo.Sobre_cortec.Text)
            sw.WriteLine(Invo.Ndivusic.Text)
            sw.WriteLine(Invo.Passo_usic.Text)
            If Invo.Canal_central.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            sw.WriteLine(Invo.Passo_latc.Text)
            sw.WriteLine(Invo.SobremetalDc.Text)
            sw.WriteLine(Invo.Prof162c.Text)
            If Invo.RadioButton1.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.RadioButton2.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.Planoxyz.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            If Invo.Planoyzx.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.PlanoF5X.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            sw.WriteLine(Invo.Zinic.Text)

            If Invo.EixoA.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.EixoB.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.EixoC.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.IncrementalOPT.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.InvEixoAng.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            If Invo.EixoAHel.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.EixoBHel.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.EixoCHel.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.InvEixoAngHel.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            sw.WriteLine(Invo.EixoB_helc.Text)

            If Invo.sentheldir.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")
            If Invo.senthelesq.Checked = True Then sw.WriteLine("1") Else sw.WriteLine("0")

            ' Combo boxes keep only two states. Index 0 writes "0", and any other index writes
            ' "1", including -1 when nothing is selected. For example, SelectedIndex 2 is saved as
            ' "1" and cannot be told apart from index 1.
            If Invo.D162Dc.SelectedIndex = 0 Then sw.WriteLine("0") Else sw.WriteLine("1")
            If Invo.D162c.SelectedIndex = 0 Then sw.WriteLine("0") Else sw.WriteLine("1")
            sw.WriteLine(Invo.Sobre_corteFc.Text)
            ' The 46 constant "1" lines that follow are written whatever the form holds. They fill
            ' positions 52 to 97 of the file.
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

        ' This is reached only after the Using block has closed the file. If creating or writing
        ' the file throws, the flag keeps its previous value.
        salvofinalinvo = 1

    End Sub


End Module
