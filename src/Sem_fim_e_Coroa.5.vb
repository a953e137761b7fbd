' Builds the printable worm and wheel report, writes the worm results text file, and limits which
' keys the form's numeric text boxes accept. The preview handler copies the current result text
' boxes into the shared Definicoes.printdoc string before it opens PrintPreviewDialog2 on
' PrintDocument2. The TextBox1 and TextBox2 edit handlers set Definicoes.textoSFinvalido to 2, and
' both save handlers refuse to write while it holds that value. Writing is done by
' Gravar_arquivo_Texto_SF.Gravar_arquivo_Texto_SF_1 after the handlers fill Definicoes.caminhosf
' and Definicoes.nomearqSFtxt. Most key filters share one pattern in which Definicoes.pontodecimal
' decides whether '.' or ',' is the accepted decimal separator.
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

    Private Sub VisualizarImpressãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizarImpressãoToolStripMenuItem.Click

        ' The page counter and page total are set before the empty check below, so they change
        ' even when no preview is opened.
        Definicoes.pageNum = 1
        Definicoes.totpag = 2

        ' Arquivo de impressão

        If Passoc.Text = "" Then
            ' Only Passoc is tested. When it is empty no report is built and no preview opens,
            ' even if other result boxes hold text.
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o relatório.")
            Exit Sub
        End If
        ' printdoc2 is cleared but not refilled by this handler. printdoc is rebuilt from its
        ' first line on the next assignment.
        Definicoes.printdoc = ""
        Definicoes.printdoc2 = ""

        ' Each following line adds a label, padded with spaces so that the colons line up in a
        ' fixed-width font, and the box's current text exactly as shown on the form, without any
        ' parsing or checking.
        Definicoes.printdoc = "Programa Roda dentada V2 - Sem fim e Coroa" & Environment.NewLine

        Definicoes.printdoc = Definicoes.printdoc & System.String.Format("Version {0}", My.Application.Info.Version.ToString) & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Licenciado para : " & Definicoes.cliente & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Arquivo                 : " & Definicoes.caminho & Definicoes.nomearq & Environment.NewLine
        ' DateTime.Now.ToString uses the current culture's format, so the layout of the printed
        ' timestamp follows the machine's regional settings.
        Definicoes.printdoc = Definicoes.printdoc & "Data/hora da impressão  : " & DateTime.Now.ToString & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Dados Gerais   " & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Relação de transmissão          : " & Relacaoc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Entre centros teórico           : " & ECc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Entre centros Real              : " & ECCc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de pressão               : " & Alfac.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Módulo frontal                  : " & Mfc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Passo Frontal                   : " & Passoc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Dados do Sem Fim " & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Passo                           : " & PASSOSFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Número de entradas              : " & Nentradasc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro externo                : " & DESFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro primitivo              : " & DPSFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro interno                : " & DISFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura no diâmetro primitivo : " & EFSFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de abertura do canal     : " & AXAP2c.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Comprimento util do Sem Fim     : " & CUSFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Dados da coroa " & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Módulo normal                   : " & Mnc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Número de dentes                : " & ZCOROAc.Text & Environment.NewLine
        ' Alfac is printed again under the wheel section, so both sections always show the same
        ' pressure angle.
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de pressão               : " & Alfac.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Ângulo de hélice                : " & BETACOROAc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Fator X correção da Coroa       : " & XCOROAC.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Passo Normal                    : " & PASSOCOc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Passo Frontal                   : " & PassoCOFc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Espessura circular normal       : " & SSOCOROAc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro Máximo da Coroa        : " & DMCc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro Externo                : " & DECOc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro primitivo              : " & DPCOROAc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Diâmetro Interno                : " & DICOc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Largura útil da Coroa           : " & LUCc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Largura sugerida da Coroa       : " & LUSCc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Raio de alívio                  : " & RCc.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Análise de folgas " & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Folga entre externo da cora e interno do sem fim  : " & F1SFC.Text & Environment.NewLine
        Definicoes.printdoc = Definicoes.printdoc & "Folga entre externo do sem fim e interno da coroa : " & F2SFC.Text & Environment.NewLine


        ' Esconder o botao Imprimir

        ' The first item (Print) of the dialog's toolbar: a ToolStrip under .NET, a ToolBar under
        ' Mono.
        For Each barra As ToolStrip In PrintPreviewDialog2.Controls.OfType(Of ToolStrip)()
            ' Item 0 is taken to be the Print button. Clearing both Enabled and Visible means the
            ' preview can be viewed but not sent to a printer from its own toolbar.
            barra.Items(0).Enabled = False
            barra.Items(0).Visible = False
        Next
        ' Under .NET this loop finds no ToolBar, and under Mono the loop above finds no ToolStrip,
        ' so running both covers either runtime without testing which one is active.
        For Each barra As ToolBar In PrintPreviewDialog2.Controls.OfType(Of ToolBar)()
            barra.Buttons(0).Enabled = False
            barra.Buttons(0).Visible = False
        Next

        ' The document must be attached before ShowDialog, because the preview renders its pages
        ' by running PrintDocument2's page events while it opens. Mono's preview leaves its own
        ' print controller on the document: the document's own is put back.
        PrintPreviewDialog2.Document = PrintDocument2
        Dim controlador = PrintDocument2.PrintController
        PrintPreviewDialog2.ShowDialog()
        ' Put back after the modal dialog returns, so a later print from PrintDocument2 runs with
        ' the controller it had before the preview.
        PrintDocument2.PrintController = controlador

    End Sub

    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click
        ' Close raises FormClosing, whose handler below has an empty body, so nothing in this
        ' class cancels the close.
        Me.Close()
        Me.Visible = False

    End Sub

    Private Sub NovoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub XCOROAC_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles XCOROAC.SizeChanged

    End Sub

    Private Sub XCOROAC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles XCOROAC.KeyPress

        ' Backspace and '-' are always let through: this test exits when pontodecimal is not 1,
        ' and the next test exits when it is 1. '.' is accepted only when pontodecimal is not 1.
        ' For example, with pontodecimal at 1, '.' enters the empty Then branch, misses the ','
        ' test and is swallowed by the digit check.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        ' ',' is accepted only when pontodecimal is 1. With any other value it falls through to
        ' the digit check and is dropped.
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Or Asc(e.KeyChar) = 45 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        ' Any key not accepted above and not a digit is dropped by setting Handled. Only the key
        ' is checked, not the box's existing text, and pasted text never reaches KeyPress.
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as XCOROAC but without '-', so a negative ratio cannot be typed.
    ''' </summary>
    Private Sub Relacaoc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Relacaoc.KeyPress

        ' With pontodecimal at 0, '.' (46) exits here and is typed. ',' (44) skips this test,
        ' fails the inner check of the next one and is swallowed by the digit check.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Accepts digits, backspace and the one separator selected by pontodecimal, as in
    ''' Relacaoc_KeyPress.
    ''' </summary>
    Private Sub ECc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ECc.KeyPress


        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress. The pressure angle cannot be typed
    ''' with a sign.
    ''' </summary>
    Private Sub Alfac_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Alfac.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to DPSFc.
    ''' </summary>
    Private Sub DPSFc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DPSFc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to Mnc.
    ''' </summary>
    Private Sub Mnc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Mnc.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Only backspace and digits are accepted, with no separator or sign, so typed input can only
    ''' form a whole, non-negative count.
    ''' </summary>
    Private Sub Nentradasc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Nentradasc.KeyPress


        If Asc(e.KeyChar) = 8 Then
            Exit Sub
        End If

        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to DESFc.
    ''' </summary>
    Private Sub DESFc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DESFc.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub


    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to DISFc.
    ''' </summary>
    Private Sub DISFc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DISFc.KeyPress

        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If


    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to DECOc.
    ''' </summary>
    Private Sub DECOc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DECOc.KeyPress


        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If


    End Sub

    Private Sub DICOc_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles DICOc.Move

    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to DICOc.
    ''' </summary>
    Private Sub DICOc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DICOc.KeyPress


        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub Sem_fim_e_Coroa_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub


    Private Sub OpenFileDialog3_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog3.FileOk

    End Sub

    Private Sub PrintPreviewDialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog2.Load

    End Sub



    ''' <summary>
    ''' Any edit to TextBox2 marks the shown worm results as out of date. EFSFc turns red, Button1
    ''' is enabled again and Button6 is greyed out and disabled.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

        EFSFc.ForeColor = Color.Red
        Button1.Enabled = True
        ' Button1 turns red only when PrimeSF is 2. Otherwise it is enabled but keeps its current
        ' colour.
        If Definicoes.PrimeSF = 2 Then
            Button1.ForeColor = Color.Red
        End If

        Button6.ForeColor = Color.Gray
        Button6.Enabled = False

        ' Both save handlers test for this value, so no results file can be written while it stays
        ' at 2.
        Definicoes.textoSFinvalido = 2

    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to TextBox2.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress


        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same invalidation as TextBox2_TextChanged, except that SSOCOROAc is the value turned red.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        SSOCOROAc.ForeColor = Color.Red
        Button1.Enabled = True
        If Definicoes.PrimeSF = 2 Then
            Button1.ForeColor = Color.Red
        End If
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False

        ' Blocks both save menu items, as in TextBox2_TextChanged.
        Definicoes.textoSFinvalido = 2

    End Sub

    ''' <summary>
    ''' Same digit and separator filter as Relacaoc_KeyPress, applied to TextBox1.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress


        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
            Else
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            Else
            End If
        End If
        If Char.IsDigit(e.KeyChar) = False Then
            e.Handled = True
        End If

    End Sub

    Private Sub XCOROAC_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles XCOROAC.MouseEnter

    End Sub

    Private Sub SalvarResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarResultadosToolStripMenuItem.Click

        ' Stale results, flagged by the TextBox1 or TextBox2 edit handlers, stop the save with a
        ' message before any file name is chosen.
        If Definicoes.textoSFinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do cálculo antes de salvar")
            Exit Sub
        End If
        '----     SEMFIM----------------------------------------------------------------------------------------------------------------
        If Definicoes.nomesf <> "Semfim" Then

            ' When nomesf holds anything other than the literal "Semfim", the file name is built
            ' from it with no dialog. For example, "Redutor" becomes "Redutor.txt". caminhosf is
            ' left as it is, so the writer gets whatever folder it already holds.
            Definicoes.nomearqSFtxt = Definicoes.nomesf & ".txt"
            Gravar_arquivo_Texto_SF.Gravar_arquivo_Texto_SF_1()

        Else

            ' Cancelling the dialog leaves before any path field changes and before the success
            ' message is shown.
            If SaveFileDialog4.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            Dim ts3 As String
            ts3 = SaveFileDialog4.FileName
            ' The chosen full path is split by Achacaminho and Achanome into caminhosf and
            ' nomearqSFtxt before the writer runs.
            Definicoes.caminhosf = Achacaminho(ts3)
            Definicoes.nomearqSFtxt = Achanome(ts3)


            Gravar_arquivo_Texto_SF.Gravar_arquivo_Texto_SF_1()

        End If
        '------------------------------------------------------------------------------------------------------------------------------
        MsgBox("Arquivo texto de resultados criado com sucesso.")


    End Sub

    ''' <summary>
    ''' Unlike the plain save, this handler always asks for a file, even when nomesf holds a name,
    ''' and shows no success message afterwards.
    ''' </summary>
    Private Sub SalvarResultadosComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarResultadosComoToolStripMenuItem.Click

        If Definicoes.textoSFinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do cálculo antes de salvar")
            Exit Sub
        End If

        ' A cancelled dialog leaves both path fields unchanged and writes nothing.
        If (SaveFileDialog4.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then

            Dim ts1 As String
            ts1 = SaveFileDialog4.FileName
            ' The chosen path is split the same way as in the plain save, replacing any folder and
            ' name set earlier.
            Definicoes.caminhosf = Achacaminho(ts1)
            Definicoes.nomearqSFtxt = Achanome(ts1)

            Gravar_arquivo_Texto_SF.Gravar_arquivo_Texto_SF_1()
        End If
    End Sub

    Private Sub Label32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label32.Click

    End Sub


End Class
