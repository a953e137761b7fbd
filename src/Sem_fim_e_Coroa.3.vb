' Handles the worm-and-wheel form's file, print and input-change events. Opening a file splits the
' chosen path into caminhosf and nomesf, runs Ler_arquivo_semfim, copies module-level values into
' the text boxes, formats them to casa decimals and recolours them. Saving splits the path the
' same way and then calls Gravar_arquivo_sf. Printing takes two steps: the menu handler builds the
' report in printdoc, and PrintDocument2.Print raises PrintPage, which draws that string. Changing
' the correction factor or the RadioButton2 state paints dependent result boxes red and re-enables
' Button1.
Partial Public Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires both when RadioButton2 becomes checked and when it becomes unchecked,
    ''' so this runs on either transition. It turns a subset of the result boxes red and enables
    ''' Button1. During a file load, the radio state is set before the colouring block, so the blue
    ''' set there overwrites this red.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red

        PASSOSFc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Button1.Enabled = True
        ' Button1 is always enabled, but its text turns red only when PrimeSF equals 2.
        If PrimeSF = 2 Then Button1.ForeColor = Color.Red

    End Sub


    ''' <summary>
    ''' Binding the dialog to PrintDocument2 stores the chosen printer settings on that document, so
    ''' the later Print call uses them. The dialog result is not checked, so Cancel leaves the
    ''' settings as they were.
    ''' </summary>
    Private Sub CondigurarImpressãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CondigurarImpressãoToolStripMenuItem.Click
        Dim dialogo As New PrintDialog
        dialogo.Document = PrintDocument2
        dialogo.ShowDialog()
    End Sub

    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        pageNum = 1
        totpag = 2
        ' An empty Passoc is taken as "no results yet"; a calculation or a file load fills it, and
        ' without it the report would print empty fields.
        If Passoc.Text = "" Then
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o relatório.")
            Exit Sub
        End If
        printdoc = ""
        printdoc2 = ""

        ' Plain assignment restarts the report, so text from an earlier print never carries over.
        printdoc = "Programa Roda dentada V2 - Sem fim e Coroa" + Environment.NewLine
        printdoc &= String.Format("Version {0}", My.Application.Info.Version.ToString) + Environment.NewLine
        printdoc &= "Licenciado para : " & cliente + Environment.NewLine
        printdoc &= Environment.NewLine
        ' Achacaminho keeps the trailing backslash, so this concatenation yields the full file
        ' path, e.g. "C:\dados\" & "eixo.sf".
        printdoc &= "Arquivo                 : " & caminhosf + nomesf + Environment.NewLine
        ' Now.ToString uses the current culture's date and time format, so the printed stamp
        ' varies with regional settings.
        printdoc &= "Data/hora da impressão  : " & System.DateTime.Now.ToString + Environment.NewLine
        printdoc &= Environment.NewLine
        printdoc &= "Dados Gerais   " + Environment.NewLine
        printdoc &= "Relação de transmissão          : " & Relacaoc.Text + Environment.NewLine
        printdoc &= "Entre centros teórico           : " & ECc.Text + Environment.NewLine
        printdoc &= "Entre centros Real              : " & ECCc.Text + Environment.NewLine
        printdoc &= "Ângulo de pressão               : " & Alfac.Text + Environment.NewLine

        printdoc &= "Módulo frontal                  : " & Mfc.Text + Environment.NewLine
        printdoc &= "Passo Frontal                   : " & Passoc.Text + Environment.NewLine
        printdoc &= Environment.NewLine
        printdoc &= "Dados do Sem Fim " + Environment.NewLine
        printdoc &= Environment.NewLine
        printdoc &= "Passo                           : " & PASSOSFc.Text + Environment.NewLine
        printdoc &= "Número de entradas              : " & Nentradasc.Text + Environment.NewLine
        printdoc &= "Diâmetro externo                : " & DESFc.Text + Environment.NewLine
        printdoc &= "Diâmetro primitivo              : " & DPSFc.Text + Environment.NewLine
        printdoc &= "Diâmetro interno                : " & DISFc.Text + Environment.NewLine
        printdoc &= "Espessura no diâmetro primitivo : " & EFSFc.Text + Environment.NewLine
        printdoc &= "Ângulo de abertura do canal     : " & AXAP2c.Text + Environment.NewLine
        printdoc &= "Comprimento util do Sem Fim     : " & CUSFc.Text + Environment.NewLine

        printdoc &= Environment.NewLine
        printdoc &= "Dados da coroa " + Environment.NewLine
        printdoc &= Environment.NewLine
        printdoc &= "Módulo normal                   : " & Mnc.Text + Environment.NewLine
        printdoc &= "Número de dentes                : " & ZCOROAc.Text + Environment.NewLine
        printdoc &= "Ângulo de pressão               : " & Alfac.Text + Environment.NewLine

        printdoc &= "Ângulo de hélice                : " & BETACOROAc.Text + Environment.NewLine
        printdoc &= "Fator X correção da Coroa       : " & XCOROAC.Text + Environment.NewLine
        printdoc &= "Passo Normal                    : " & PASSOCOc.Text + Environment.NewLine
        printdoc &= "Passo Frontal                   : " & PassoCOFc.Text + Environment.NewLine
        printdoc &= "Espessura circular normal       : " & SSOCOROAc.Text + Environment.NewLine
        printdoc &= "Diâmetro Máximo da Coroa        : " & DMCc.Text + Environment.NewLine
        printdoc &= "Diâmetro Externo                : " & DECOc.Text + Environment.NewLine
        printdoc &= "Diâmetro primitivo              : " & DPCOROAc.Text + Environment.NewLine
        printdoc &= "Diâmetro Interno                : " & DICOc.Text + Environment.NewLine
        printdoc &= "Largura útil da Coroa           : " & LUCc.Text + Environment.NewLine
        printdoc &= "Largura sugerida da Coroa       : " & LUSCc.Text + Environment.NewLine
        printdoc &= "Raio de alívio                  : " & RCc.Text + Environment.NewLine

        printdoc &= Environment.NewLine
        printdoc &= "Análise de folgas " + Environment.NewLine
        printdoc &= Environment.NewLine
        printdoc &= "Folga entre externo da cora e interno do sem fim  : " & F1SFC.Text + Environment.NewLine
        printdoc &= "Folga entre externo do sem fim e interno da coroa : " & F2SFC.Text + Environment.NewLine

        ' Print raises PrintPage for the page before returning, so printdoc must be complete
        ' before this call.
        PrintDocument2.Print()
    End Sub

    ''' <summary>
    ''' Draws the whole report in one call at 100,100 in page units, which are hundredths of an inch
    ''' by default. HasMorePages is never set, so exactly one page prints and any lines past the
    ''' bottom margin are cut off. Courier New is monospaced, so the space-padded labels keep their
    ''' colons aligned.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim printFont As New Font("Courier New", CSng(9), GraphicsUnit.Point)

        e.Graphics.DrawString(printdoc, printFont, Brushes.Black, 100, 100)
        ' A new font is created and disposed on every page event, so no font handle outlives the
        ' print job.
        printFont.Dispose()
    End Sub

    Private Sub SalvarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvarToolStripMenuItem.Click
        ' "Semfim" serves as the untitled name. Any other name saves straight to the current
        ' caminhosf and nomesf; otherwise the user must pick a path first, and Cancel saves
        ' nothing.
        If nomesf <> "Semfim" Then
            Gravar_arquivo_sf()
        Else
            If SaveFileDialog3.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim aux As String
                aux = SaveFileDialog3.FileName
                caminhosf = Achacaminho(aux)
                nomesf = Achanome(aux)
                Me.Text = "Roda dentada - " + nomesf
                Gravar_arquivo_sf()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans backwards for the last backslash and returns everything up to and including it. For
    ''' "C:\dados\eixo.sf" the loop stops at i = 9 and returns "C:\dados\". Without a backslash, the
    ''' loop ends with i = 0 and the result is "". Forward slashes are not treated as separators.
    ''' </summary>
    Function Achacaminho(sPathIn As String) As String
        Dim i As Integer
        Dim lenBuff As Integer
        Achacaminho = ""
        lenBuff = Len(sPathIn)
        For i = lenBuff To 1 Step -1
            ' InStr("\", ch) searches for the character inside "\", so it is nonzero, and
            ' therefore True, only when ch is a backslash.
            If InStr("\", Mid(sPathIn, i, 1)) Then
                Exit For
            End If
        Next
        Achacaminho = Mid(sPathIn, 1, i)
    End Function
    ''' <summary>
    ''' Uses the same backward scan as Achacaminho but returns the text after the last backslash, so
    ''' the two results always join back into the input. For "C:\dados\eixo.sf", i = 9 and Mid(s,
    ''' 10, 7) gives "eixo.sf". With no backslash, i = 0, so the whole string is returned.
    ''' </summary>
    Function Achanome(sFileIn As String) As String
        Dim i As Integer
        Dim lenBuff As Integer
        Achanome = ""
        lenBuff = Len(sFileIn)
        For i = lenBuff To 1 Step -1
            If InStr("\", Mid(sFileIn, i, 1)) Then
                Exit For
            End If
        Next
        Achanome = Mid(sFileIn, i + 1, Len(sFileIn) - i)
    End Function

    Private Sub ArquivoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArquivoToolStripMenuItem.Click
    End Sub

    ''' <summary>
    ''' Unlike Salvar, this always asks for a path, even when a name is already set. The form
    ''' caption is updated before writing.
    ''' </summary>
    Private Sub SalvarComoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvarComoToolStripMenuItem.Click
        Dim answer As DialogResult
        Dim aux As String
        answer = SaveFileDialog3.ShowDialog()
        If answer = Windows.Forms.DialogResult.OK Then
            aux = SaveFileDialog3.FileName
            caminhosf = Achacaminho(aux)
            nomesf = Achanome(aux)
            Me.Text = "Roda dentada - " + nomesf
            Gravar_arquivo_sf()
        End If

    End Sub

    Private Sub AbrirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbrirToolStripMenuItem.Click
        Dim answer As DialogResult
        Dim aux As String
        ' The dialog starts in the folder of the last opened or saved file, because caminhosf
        ' keeps the trailing-backslash folder.
        OpenFileDialog3.InitialDirectory = caminhosf
        answer = OpenFileDialog3.ShowDialog()
        If answer = Windows.Forms.DialogResult.OK Then
            aux = OpenFileDialog3.FileName

            ' caminhosf and nomesf are updated before Ler_arquivo_semfim runs, and the boxes are
            ' filled only after it returns.
            caminhosf = Achacaminho(aux)
            nomesf = Achanome(aux)
            Me.Text = "Roda dentada - " + nomesf
            Ler_arquivo_semfim()
            Relacaoc.Text = Relacao_sf
            ECc.Text = EC_sf
            Nentradasc.Text = Nentradas_sf
            Alfac.Text = Alfa_sf
            DPSFc.Text = DPSF_sf
            DESFc.Text = DESF_sf
            DISFc.Text = DISF_sf
            PASSOSFc.Text = Passo_sf
            EFSFc.Text = EFSF
            F1SFC.Text = F1SF
            F2SFC.Text = F2SF
            ' Passoc and PassoCOFc both receive Passo_sf, and PASSOCOc and PASSOSFNC both receive
            ' Passo_nf.
            Passoc.Text = Passo_sf
            Mfc.Text = Mf_sf
            DECOc.Text = DECO
            DPCOROAc.Text = DPc_sf
            DICOc.Text = DICO
            PASSOCOc.Text = Passo_nf
            ZCOROAc.Text = Zc_sf
            BETACOROAc.Text = BetaDESF_sf
            Mnc.Text = Mn_sf
            ' reserva2 = 1 is the stored state of RadioButton1. Any other value ticks
            ' RadioButton2.
            If reserva2 = 1 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            PASSOSFNC.Text = Passo_nf
            AXAP2c.Text = AXAP2
            CUSFc.Text = CUSF
            DMCc.Text = DMC
            PassoCOFc.Text = Passo_sf
            SSOCOROAc.Text = SSocoroa
            LUCc.Text = LUC
            LUSCc.Text = LUSC
            RCc.Text = RC
            ' Assigning a different text here raises XCOROAC_TextChanged. That handler sets
            ' MnornalSF and textoSFinvalido to 2 and disables Button6, and the later recolouring
            ' does not undo those changes.
            XCOROAC.Text = Xcoroa
            ECCc.Text = ECC_sf
            TextBox1.Text = Folga_sf
            TextBox2.Text = Folga_coroa
            EFSFNc.Text = EFSFN
            AXAP2Fc.Text = AXAP2F

            ' FormatNumber rounds to casa decimals, and TriState.False drops digit grouping. With
            ' casa = 2, 1234.5 becomes "1234.50", and counts such as ZCOROAc and Nentradasc also
            ' gain decimals. An empty or non-numeric box makes FormatNumber throw, which stops the
            ' rest of the formatting and colouring.
            DESFc.Text = FormatNumber(DESFc.Text, casa, , , TriState.False)
            DISFc.Text = FormatNumber(DISFc.Text, casa, , , TriState.False)
            PASSOSFc.Text = FormatNumber(PASSOSFc.Text, casa, , , TriState.False)
            PASSOCOc.Text = FormatNumber(PASSOCOc.Text, casa, , , TriState.False)
            ZCOROAc.Text = FormatNumber(ZCOROAc.Text, casa, , , TriState.False)
            DPCOROAc.Text = FormatNumber(DPCOROAc.Text, casa, , , TriState.False)
            BETACOROAc.Text = FormatNumber(BETACOROAc.Text, casa, , , TriState.False)
            DECOc.Text = FormatNumber(DECOc.Text, casa, , , TriState.False)
            DICOc.Text = FormatNumber(DICOc.Text, casa, , , TriState.False)
            EFSFc.Text = FormatNumber(EFSFc.Text, casa, , , TriState.False)
            F1SFC.Text = FormatNumber(F1SFC.Text, casa, , , TriState.False)
            F2SFC.Text = FormatNumber(F2SFC.Text, casa, , , TriState.False)
            Relacaoc.Text = FormatNumber(Relacaoc.Text, casa, , , TriState.False)
            ECc.Text = FormatNumber(ECc.Text, casa, , , TriState.False)
            Nentradasc.Text = FormatNumber(Nentradasc.Text, casa, , , TriState.False)
            Alfac.Text = FormatNumber(Alfac.Text, casa, , , TriState.False)
            DPSFc.Text = FormatNumber(DPSFc.Text, casa, , , TriState.False)
            Passoc.Text = FormatNumber(Passoc.Text, casa, , , TriState.False)
            Mfc.Text = FormatNumber(Mfc.Text, casa, , , TriState.False)
            Mnc.Text = FormatNumber(Mnc.Text, casa, , , TriState.False)
            PASSOSFNC.Text = FormatNumber(PASSOSFNC.Text, casa, , , TriState.False)
            AXAP2c.Text = FormatNumber(AXAP2c.Text, casa, , , TriState.False)
            CUSFc.Text = FormatNumber(CUSFc.Text, casa, , , TriState.False)
            DMCc.Text = FormatNumber(DMCc.Text, casa, , , TriState.False)
            PassoCOFc.Text = FormatNumber(PassoCOFc.Text, casa, , , TriState.False)
            SSOCOROAc.Text = FormatNumber(SSOCOROAc.Text, casa, , , TriState.False)
            LUCc.Text = FormatNumber(LUCc.Text, casa, , , TriState.False)
            LUSCc.Text = FormatNumber(LUSCc.Text, casa, , , TriState.False)
            RCc.Text = FormatNumber(RCc.Text, casa, , , TriState.False)
            ' Reformatting XCOROAC can change its text again and re-raise its TextChanged handler.
            XCOROAC.Text = FormatNumber(XCOROAC.Text, casa, , , TriState.False)
            ECCc.Text = FormatNumber(ECCc.Text, casa, , , TriState.False)
            TextBox1.Text = FormatNumber(TextBox1.Text, casa, , , TriState.False)
            TextBox2.Text = FormatNumber(TextBox2.Text, casa, , , TriState.False)
            EFSFNc.Text = FormatNumber(EFSFNc.Text, casa, , , TriState.False)
            AXAP2Fc.Text = FormatNumber(AXAP2Fc.Text, casa, , , TriState.False)

            ' Runs after every assignment above, so these colours replace whatever the change
            ' handlers set during the load. Loaded results are shown blue, while ECc, XCOROAC,
            ' TextBox1 and TextBox2 are set black.
            DESFc.ForeColor = Color.Blue
            DISFc.ForeColor = Color.Blue

            PASSOSFc.ForeColor = Color.Blue
            PASSOCOc.ForeColor = Color.Blue
            ZCOROAc.ForeColor = Color.Blue
            DPCOROAc.ForeColor = Color.Blue
            BETACOROAc.ForeColor = Color.Blue
            ECc.ForeColor = Color.Black
            DECOc.ForeColor = Color.Blue
            DICOc.ForeColor = Color.Blue
            EFSFc.ForeColor = Color.Blue
            F1SFC.ForeColor = Color.Blue
            F2SFC.ForeColor = Color.Blue
            PASSOSFNC.ForeColor = Color.Blue
            AXAP2c.ForeColor = Color.Blue
            CUSFc.ForeColor = Color.Blue
            DMCc.ForeColor = Color.Blue
            PassoCOFc.ForeColor = Color.Blue
            SSOCOROAc.ForeColor = Color.Blue
            LUCc.ForeColor = Color.Blue
            LUSCc.ForeColor = Color.Blue
            RCc.ForeColor = Color.Blue
            XCOROAC.ForeColor = Color.Black
            ECCc.ForeColor = Color.Blue
            TextBox1.ForeColor = Color.Black
            TextBox2.ForeColor = Color.Black
            Passoc.ForeColor = Color.Blue
            Mfc.ForeColor = Color.Blue
            ' analisegeoSF stays disabled after a load until other code enables it.
            analisegeoSF.Enabled = False
            EFSFNc.ForeColor = Color.Blue
            AXAP2Fc.ForeColor = Color.Blue
        End If
    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs) Handles Label15.Click

    End Sub

    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click

    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    ''' <summary>
    ''' Fires on any change to the correction-factor text, including assignments made while loading
    ''' a file. It covers more boxes than the RadioButton2 handler, including the channel angle,
    ''' lengths, crown widths and relief radius.
    ''' </summary>
    Private Sub XCOROAC_TextChanged(sender As Object, e As EventArgs) Handles XCOROAC.TextChanged
        MnornalSF = 2
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red

        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        If PrimeSF = 2 Then Button1.ForeColor = Color.Red
        Button1.Enabled = True
        ' Button6 is greyed out and disabled here, and only other code can re-enable it.
        ' textoSFinvalido = 2 records that this change happened.
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        textoSFinvalido = 2

    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs) Handles Label27.Click

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub

    Private Sub F2SFC_TextChanged(sender As Object, e As EventArgs) Handles F2SFC.TextChanged

    End Sub

    Private Sub F1SFC_TextChanged(sender As Object, e As EventArgs) Handles F1SFC.TextChanged

    End Sub
End Class
