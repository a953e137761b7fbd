' Builds a plain-text report of a hob cutting-time study from the form's controls and either
' prints it or shows it in a preview. Both menu handlers read the same controls, turn the
' helix-direction radio buttons and the two process checkboxes into words, refuse to continue
' while the first-pass minutes box is empty, and then rebuild the shared printdoc string line by
' line. PrintDocument4_PrintPage draws that string, so printdoc must be filled before Print or
' ShowDialog is called. The two builders hold identical report text, so any change to the layout
' has to be made in both for the preview to match the printout.
Partial Public Class Tempo_Caracol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only through its Checked state: when set, the hob's helix direction is reported as
    ''' "Direita".
    ''' </summary>
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its text is printed unchanged as the hob's number of starts.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Printed as the second pass's final safety distance, pairing with TextBox23 for the first
    ''' pass.
    ''' </summary>
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Printed as the second pass's safety distance at the start of the cut, pairing with TextBox21
    ''' for the first pass.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Printed as the second pass's RPM, pairing with TextBox3 for the first pass.
    ''' </summary>
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Printed as the second pass's feed in mm per revolution, pairing with TextBox5 for the first
    ''' pass.
    ''' </summary>
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Prints straight to the printer configured on PrintDocument4, with no print dialog. It resets
    ''' the shared page counters, then fills printdoc as the preview handler does.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        ' pageNum and totpag are shared with other code; this path sets totpag to 1, while the
        ' preview path sets it to 2.
        pageNum = 1
        totpag = 1

        ' Each label starts as a single space, so a group with no control checked still prints its
        ' caption followed by a blank value.
        Dim Sentidoht As String = " "
        Dim Sentidohc As String = " "
        Dim Passada As String = " "
        Dim Aproximacao As String = " "
        ' These are separate If blocks rather than ElseIf, so if both buttons were checked, the
        ' later one (RadioButton2, "Esquerda") would win.
        If RadioButton1.Checked = True Then
            Sentidoht = "Direita"
        End If
        If RadioButton2.Checked = True Then
            Sentidoht = "Esquerda"
        End If
        ' Same rule for the hob direction: RadioButton12 is tested last and overrides
        ' RadioButton11.
        If RadioButton11.Checked = True Then
            Sentidohc = "Direita"
        End If
        If RadioButton12.Checked = True Then
            Sentidohc = "Esquerda"
        End If
        ' Only the wording changes here; the second-pass data and times below are appended whether
        ' this box is checked or not.
        If CheckBox1.Checked = True Then
            Passada = "Usinagem em 2 passadas"
        Else
            Passada = "Usinagem em 1 passada"
        End If
        ' Reports which basis is used to approach the second pass: the first-pass depth when
        ' checked, otherwise the gear's outside diameter.
        If CheckBox2.Checked = True Then
            Aproximacao = "Aproximação da 2a. passada baseada na profundidade da primeira passada"
        Else
            Aproximacao = "Aproximação da 2a. passada baseada no diâmetro externo da engrenagem"
        End If

        ' An empty first-pass minutes box is taken to mean no calculation has run. The check comes
        ' before printdoc is cleared, so leaving here keeps whatever report text was built last.
        If M1p.Text = "" Then
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o estudo.")
            Exit Sub
        End If
        ' Both shared buffers are cleared, but only printdoc is filled below, and it is the only
        ' one the PrintPage handler draws.
        printdoc = ""
        printdoc2 = ""

        ' Every line ends in Environment.NewLine, and DrawString breaks on those, giving one
        ' printed row per line. The colons line up only because PrintPage uses the monospaced
        ' Courier New font.
        printdoc = "Programa " & "Roda dentada V2" & " - " & "Estudo de Tempo de Corte com cortador caracol." & System.Environment.NewLine
        ' The version comes from the running assembly's metadata, not from the form.
        printdoc = printdoc & String.Format("Version {0}", My.Application.Info.Version.ToString) & System.Environment.NewLine
        ' cliente is a value shared outside this form, printed as the licence holder.
        printdoc = printdoc & "Licenciado para         : " & cliente & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        ' caminho and nomearq are joined with no separator added here, so the printed path is
        ' exactly the two values placed side by side.
        printdoc = printdoc & "Arquivo                 : " & caminho & nomearq & System.Environment.NewLine
        ' DateTime.Now.ToString uses the current culture's short date and long time format, so the
        ' stamp's layout depends on the machine's regional settings.
        printdoc = printdoc & "Data/hora da impressão  : " & System.DateTime.Now.ToString & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Estudo de tempo de corte" & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Engrenagem" & System.Environment.NewLine
        ' Gear data is copied as the raw text of each box, with no parsing, rounding or units, so
        ' the report shows exactly what the form displays.
        printdoc = printdoc & "Módulo                                    : " & MnTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Número de dentes                          : " & ZTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Ângulo de pressão                         : " & AlfaTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Ângulo de hélice                          : " & BetaTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Sentido da hélice                         : " & Sentidoht & System.Environment.NewLine
        printdoc = printdoc & "Comprimento de corte                      : " & TextBox2.Text & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro externo                          : " & DeTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro interno                          : " & DiTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Profundidade de Corte                     : " & TextBox18.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados do Cortador Caracol" & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro externo                          : " & TextBox17.Text & System.Environment.NewLine
        printdoc = printdoc & "Número de entradas                        : " & TextBox4.Text & System.Environment.NewLine
        printdoc = printdoc & "Sentido da hélice                         : " & Sentidohc & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Opções do processo" & System.Environment.NewLine
        printdoc = printdoc & Passada & System.Environment.NewLine
        printdoc = printdoc & Aproximacao & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Primeira Passada" & System.Environment.NewLine
        ' First-pass block: depth, speed, feed and the four approach, exit and safety distances,
        ' in that order.
        printdoc = printdoc & "Profundidade                              : " & TextBox9.Text & System.Environment.NewLine
        printdoc = printdoc & "RPM                                       : " & TextBox3.Text & System.Environment.NewLine
        printdoc = printdoc & "Avanço (mm/rev)                           : " & TextBox5.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de segurança no inicio do corte : " & TextBox21.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de aproximação                  : " & TextBox11.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de saída                        : " & TextBox12.Text & System.Environment.NewLine
        printdoc = printdoc & "Distancia de segurança final              : " & TextBox23.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Segunda Passada" & System.Environment.NewLine
        ' The second-pass block uses the same labels and order as the first-pass block, so the two
        ' can be compared row by row.
        printdoc = printdoc & "Profundidade                              : " & TextBox10.Text & System.Environment.NewLine
        printdoc = printdoc & "RPM                                       : " & TextBox15.Text & System.Environment.NewLine
        printdoc = printdoc & "Avanço (mm/rev)                           : " & TextBox16.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de segurança no inicio do corte : " & TextBox22.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de aproximação                  : " & TextBox14.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de saída                        : " & TextBox13.Text & System.Environment.NewLine
        printdoc = printdoc & "Distancia de segurança final              : " & TextBox24.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Tempo de Corte" & System.Environment.NewLine
        printdoc = printdoc & "Primeira Passada" & System.Environment.NewLine
        ' Times are read from the result boxes the calculation fills: minutes, seconds and an
        ' hours-minutes-seconds text for each pass and for the total.
        printdoc = printdoc & "Em Minutos                                : " & M1p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & S1p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMS1p.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Segunda Passada" & System.Environment.NewLine
        printdoc = printdoc & "Em Minutos                                : " & M2p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & S2p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMS2p.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Tempo Total de Corte" & System.Environment.NewLine
        printdoc = printdoc & "Em Minutos                                : " & Mt.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & St.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMSt.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine

        ' Print raises PrintPage for each page. The handler never sets HasMorePages, so output is
        ' one page, and rows below the bottom of the page are not carried onto another one.
        PrintDocument4.Print()

    End Sub

    ''' <summary>
    ''' Shows the same report in PrintPreviewDialog4 with its own print button hidden. The report
    ''' text is built exactly as in the print handler, only totpag differs.
    ''' </summary>
    Private Sub VisualizarImpressãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizarImpressãoToolStripMenuItem.Click
        pageNum = 1
        ' This path sets totpag to 2 where the direct-print path sets 1.
        totpag = 2

        Dim Sentidoht As String = " "
        Dim Sentidohc As String = " "
        Dim Passada As String = " "
        Dim Aproximacao As String = " "
        If RadioButton1.Checked = True Then
            Sentidoht = "Direita"
        End If
        If RadioButton2.Checked = True Then
            Sentidoht = "Esquerda"
        End If
        If RadioButton11.Checked = True Then
            Sentidohc = "Direita"
        End If
        If RadioButton12.Checked = True Then
            Sentidohc = "Esquerda"
        End If
        If CheckBox1.Checked = True Then
            Passada = "Usinagem em 2 passadas"
        Else
            Passada = "Usinagem em 1 passada"
        End If
        If CheckBox2.Checked = True Then
            Aproximacao = "Aproximação da 2a. passada baseada na profundidade da primeira passada"
        Else
            Aproximacao = "Aproximação da 2a. passada baseada no diâmetro externo da engrenagem"
        End If

        If M1p.Text = "" Then
            MsgBox("Arquivo de impressão vazio. É necessário executar um cálculo para poder imprimir o estudo.")
            Exit Sub
        End If
        printdoc = ""
        printdoc2 = ""

        printdoc = "Programa " & "Roda dentada V2" & " - " & "Estudo de Tempo de Corte com cortador caracol." & System.Environment.NewLine
        printdoc = printdoc & String.Format("Version {0}", My.Application.Info.Version.ToString) & System.Environment.NewLine
        printdoc = printdoc & "Licenciado para         : " & cliente & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Arquivo                 : " & caminho & nomearq & System.Environment.NewLine
        printdoc = printdoc & "Data/hora da impressão  : " & System.DateTime.Now.ToString & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Estudo de tempo de corte" & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Engrenagem" & System.Environment.NewLine
        printdoc = printdoc & "Módulo                                    : " & MnTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Número de dentes                          : " & ZTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Ângulo de pressão                         : " & AlfaTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Ângulo de hélice                          : " & BetaTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Sentido da hélice                         : " & Sentidoht & System.Environment.NewLine
        printdoc = printdoc & "Comprimento de corte                      : " & TextBox2.Text & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro externo                          : " & DeTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro interno                          : " & DiTCc.Text & System.Environment.NewLine
        printdoc = printdoc & "Profundidade de Corte                     : " & TextBox18.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados do Cortador Caracol" & System.Environment.NewLine
        printdoc = printdoc & "Diâmetro externo                          : " & TextBox17.Text & System.Environment.NewLine
        printdoc = printdoc & "Número de entradas                        : " & TextBox4.Text & System.Environment.NewLine
        printdoc = printdoc & "Sentido da hélice                         : " & Sentidohc & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Opções do processo" & System.Environment.NewLine
        printdoc = printdoc & Passada & System.Environment.NewLine
        printdoc = printdoc & Aproximacao & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Primeira Passada" & System.Environment.NewLine
        printdoc = printdoc & "Profundidade                              : " & TextBox9.Text & System.Environment.NewLine
        printdoc = printdoc & "RPM                                       : " & TextBox3.Text & System.Environment.NewLine
        printdoc = printdoc & "Avanço (mm/rev)                           : " & TextBox5.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de segurança no inicio do corte : " & TextBox21.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de aproximação                  : " & TextBox11.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de saída                        : " & TextBox12.Text & System.Environment.NewLine
        printdoc = printdoc & "Distancia de segurança final              : " & TextBox23.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Dados da Segunda Passada" & System.Environment.NewLine
        printdoc = printdoc & "Profundidade                              : " & TextBox10.Text & System.Environment.NewLine
        printdoc = printdoc & "RPM                                       : " & TextBox15.Text & System.Environment.NewLine
        printdoc = printdoc & "Avanço (mm/rev)                           : " & TextBox16.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de segurança no inicio do corte : " & TextBox22.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de aproximação                  : " & TextBox14.Text & System.Environment.NewLine
        printdoc = printdoc & "Distância de saída                        : " & TextBox13.Text & System.Environment.NewLine
        printdoc = printdoc & "Distancia de segurança final              : " & TextBox24.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Tempo de Corte" & System.Environment.NewLine
        printdoc = printdoc & "Primeira Passada" & System.Environment.NewLine
        printdoc = printdoc & "Em Minutos                                : " & M1p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & S1p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMS1p.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Segunda Passada" & System.Environment.NewLine
        printdoc = printdoc & "Em Minutos                                : " & M2p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & S2p.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMS2p.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine
        printdoc = printdoc & "Tempo Total de Corte" & System.Environment.NewLine
        printdoc = printdoc & "Em Minutos                                : " & Mt.Text & System.Environment.NewLine
        printdoc = printdoc & "Em Segundos                               : " & St.Text & System.Environment.NewLine
        printdoc = printdoc & "Em HMS (Horas Minutos Segundos)           : " & HMSt.Text & System.Environment.NewLine
        printdoc = printdoc & System.Environment.NewLine

        ' The first toolbar item of the preview (its print button) is disabled and hidden: a
        ' ToolStrip under .NET, a ToolBar under Mono.
        Dim obj As ToolStripItem
        ' OfType filters the dialog's child controls by type, so on a runtime that uses a ToolBar
        ' this loop finds nothing, and the ToolBar loop below handles it instead. Items(0) assumes
        ' the strip has at least one item.
        For Each barra As ToolStrip In PrintPreviewDialog4.Controls.OfType(Of ToolStrip)()
            obj = barra.Items(0)
            obj.Enabled = False
            obj.Visible = False
        Next
        ' Counterpart of the loop above for the older ToolBar control; Buttons(0) likewise assumes
        ' at least one button.
        For Each barra As ToolBar In PrintPreviewDialog4.Controls.OfType(Of ToolBar)()
            barra.Buttons(0).Enabled = False
            barra.Buttons(0).Visible = False
        Next
        ' The document is assigned before showing, so the preview renders through the same
        ' PrintPage handler as the real print. Mono's preview leaves its own print controller on
        ' the document: the document's own is put back.
        PrintPreviewDialog4.Document = PrintDocument4
        ' The controller is captured before the dialog opens so it can be restored once the modal
        ' dialog returns.
        Dim controlador = PrintDocument4.PrintController
        ' ShowDialog is modal and blocks until the preview closes; while it is open, the preview
        ' calls PrintDocument4_PrintPage to render the page from the current printdoc.
        PrintPreviewDialog4.ShowDialog()
        PrintDocument4.PrintController = controlador

    End Sub

    ''' <summary>
    ''' Draws the whole report in a single DrawString call, for printing and preview alike. With the
    ''' default page unit of hundredths of an inch, the point 100,100 starts the text about one inch
    ''' right of and below the graphics origin.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        ' A new 9-point font is created and disposed for each page drawn. It must stay monospaced,
        ' or the padded labels stop lining up.
        Using prtFont As New Font("Courier New", 9, GraphicsUnit.Point)
            e.Graphics.DrawString(printdoc, prtFont, Brushes.Black, 100, 100)
        End Using
    End Sub
End Class
