''' <summary>
''' Restores the Invo form from a settings file at caminhoinvo &amp; nomeinvo, read strictly line by
''' line, where each line's position decides which check box, radio button, combo box or text box it
''' sets. The first line holds a file name and is compared with nomearq before anything else is
''' loaded. After 51 meaningful lines, 46 reserved lines are read and discarded, so a complete file
''' has 97 lines, and adding or removing any line shifts every later field. Only after the reader is
''' closed is invoabertoarq set to 1 and muda_Roda1ouRoda2 called, so that call runs after every
''' control has been set.
''' </summary>
Module Le_arquivo_invo_r1
Sub Ler_arquivo_invo()
        Dim linha1 As String
        Dim linha As String

        ' File.OpenText throws if the path cannot be opened, and there is no Try here, so the
        ' exception reaches the caller before any control is changed; the Using block still closes
        ' the reader if a later line throws.
        Using Minhaleitura As System.IO.StreamReader = System.IO.File.OpenText(caminhoinvo & nomeinvo)
        linha1 = Minhaleitura.ReadLine
        ' A mismatch only warns: loading continues with the same line positions, so the form may
        ' end up holding values saved for another file.
        If linha1 <> nomearq Then
            MsgBox("ATENÇÃO: Arquivo do Roda dentada não coincide com o do Fresamento evolvente." & vbCr & "Nome do arquivo Roda dentada de referência: " & linha1 & vbCr & "AVISO: Os dados do Fresamento evolvente podem ser inconsistentes.")
        End If

        linha = Minhaleitura.ReadLine
        ' The String is compared with the number 1, so the line is converted to a number first and
        ' any line whose numeric value is 1 counts; a line that is not numeric cannot be converted
        ' and raises an exception out of this method.
        If linha = 1 Then
            Invo.DesbdiscoCheckBox1.Checked = True
        Else
            Invo.DesbdiscoCheckBox1.Checked = False
        End If

        'desdedesvin
        linha = Minhaleitura.ReadLine
        If linha = 1 Then
            Invo.RBF161desb.Checked = True
        Else
            Invo.RBF161desb.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        ' Besides the radio button, this flag swaps which inputs are shown: when set, Label25,
        ' Prof162c and D162Dc appear, DferrDc and LferrDc are hidden and RcferrDc is disabled;
        ' when clear, the reverse. D162Dc's own selection is read near the end of the file.
        If linha = 1 Then
            Invo.RBF162desb.Checked = True
            Invo.Label25.Visible = True
            Invo.Prof162c.Visible = True
            Invo.D162Dc.Visible = True
            Invo.DferrDc.Visible = False
            Invo.LferrDc.Visible = False
            Invo.RcferrDc.Enabled = False

        Else
            Invo.RBF162desb.Checked = False
            Invo.Label25.Visible = False
            Invo.Prof162c.Visible = False
            Invo.D162Dc.Visible = False
            Invo.DferrDc.Visible = True
            Invo.LferrDc.Visible = True
            Invo.RcferrDc.Enabled = True

        End If
        linha = Minhaleitura.ReadLine
        If linha = 1 Then
            Invo.RBDiscodesb.Checked = True
        Else
            Invo.RBDiscodesb.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = 1 Then
            Invo.RBF161.Checked = True
        Else
            Invo.RBF161.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = 1 Then
            Invo.RBF162.Checked = True
        Else
            Invo.RBF162.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = 1 Then
            Invo.RBdisco.Checked = True
        Else
            Invo.RBdisco.Checked = False
        End If

        ' From here on, text lines are copied into text boxes exactly as read, with no parsing or
        ' range check in this method.
        linha = Minhaleitura.ReadLine
        Invo.DferrDc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.LferrDc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.RcferrDc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.RPMdesbc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.AVANCOdesbc.Text = linha
        'fim_desdedesvin

        linha = Minhaleitura.ReadLine
        Invo.Dferrc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Lferrc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Rcferrc.Text = linha

        'desde acab
        linha = Minhaleitura.ReadLine
        Invo.RPMacabc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.AVANCOacabc.Text = linha
        'fim_desdeacab

        linha = Minhaleitura.ReadLine
        Invo.Dlimusic.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.DUIc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.FolgaRCc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Distsegc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Compr_rodac.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Sobre_cortec.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Ndivusic.Text = linha
        linha = Minhaleitura.ReadLine
        Invo.Passo_usic.Text = linha
        linha = Minhaleitura.ReadLine
        ' From this line on, the check compares against the text "1", so only that exact text
        ' counts; any other text, an empty line, or Nothing returned past the end of the file
        ' leaves the control unchecked.
        If linha = "1" Then
            Invo.Canal_central.Checked = True
        Else
            Invo.Canal_central.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        Invo.Passo_latc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.SobremetalDc.Text = linha

        linha = Minhaleitura.ReadLine
        Invo.Prof162c.Text = linha

        '%Voltas
        linha = Minhaleitura.ReadLine
        ' Each of these two lines is read and applied on its own, so the file decides each
        ' button's state separately.
        If linha = "1" Then
            Invo.RadioButton1.Checked = True
        Else
            Invo.RadioButton1.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.RadioButton2.Checked = True
        Else
            Invo.RadioButton2.Checked = False
        End If

        'desde_visualiz
        linha = Minhaleitura.ReadLine
        ' The three view flags are stored as three separate lines, one per button, in the order
        ' Planoxyz, Planoyzx, PlanoF5X.
        If linha = "1" Then
            Invo.Planoxyz.Checked = True
        Else
            Invo.Planoxyz.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.Planoyzx.Checked = True
        Else
            Invo.Planoyzx.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.PlanoF5X.Checked = True
        Else
            Invo.PlanoF5X.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        Invo.Zinic.Text = linha
        'fim_visualiz
        'desdeCalcevol
        linha = Minhaleitura.ReadLine
        ' Nine consecutive lines hold the axis flags: EixoA, EixoB, EixoC, IncrementalOPT,
        ' InvEixoAng, then the four helical ones ending in InvEixoAngHel; their order must match
        ' the order they were written in.
        If linha = "1" Then
            Invo.EixoA.Checked = True
        Else
            Invo.EixoA.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.EixoB.Checked = True
        Else
            Invo.EixoB.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.EixoC.Checked = True
        Else
            Invo.EixoC.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.IncrementalOPT.Checked = True
        Else
            Invo.IncrementalOPT.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.InvEixoAng.Checked = True
        Else
            Invo.InvEixoAng.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.EixoAHel.Checked = True
        Else
            Invo.EixoAHel.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.EixoBHel.Checked = True
        Else
            Invo.EixoBHel.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.EixoCHel.Checked = True
        Else
            Invo.EixoCHel.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.InvEixoAngHel.Checked = True
        Else
            Invo.InvEixoAngHel.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        Invo.EixoB_helc.Text = linha

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.sentheldir.Checked = True
        Else
            Invo.sentheldir.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        If linha = "1" Then
            Invo.senthelesq.Checked = True
        Else
            Invo.senthelesq.Checked = False
        End If

        linha = Minhaleitura.ReadLine
        ' Only the exact text "0" selects the first entry; any other text, including a missing
        ' line, selects index 1, so D162Dc and D162c must each hold at least two items.
        If linha = "0" Then
            Invo.D162Dc.SelectedIndex = 0
        Else
            Invo.D162Dc.SelectedIndex = 1
        End If

        linha = Minhaleitura.ReadLine
        If linha = "0" Then
            Invo.D162c.SelectedIndex = 0
        Else
            Invo.D162c.SelectedIndex = 1
        End If

        linha = Minhaleitura.ReadLine
        Invo.Sobre_corteFc.Text = linha
        ' The reserved lines are read only to keep position with the file layout; reading past the
        ' end returns Nothing instead of throwing, so a file that stops early still loads.
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        reserva = Minhaleitura.ReadLine
        End Using
        ' Reached only when every read above succeeded; an exception skips this flag.
        invoabertoarq = 1

        ' Called after the Using block, so the file is already released and every control holds
        ' its loaded value.
        muda_Roda1ouRoda2()

    End Sub
End Module
