' Handles the Invo form's events. Each of the three machine menu handlers checks its own item,
' unchecks the seven other machine items and stores a code in MAQCOM. It then shows, hides,
' enables or checks the axis, plane, incremental and helical options and the pictures that fit
' that machine. The EixoA, EixoB and EixoC handlers react to those assignments by enabling or
' disabling helical boxes, so the order of assignments in each machine handler decides the final
' state. Radio buttons and field focus events swap which input fields and hint pictures are
' visible. The file menu splits a chosen path into caminhoinvo and nomeinvo before calling
' Gravar_arquivo_invo or Ler_arquivo_invo, and analisegeo opens or closes the Preview form.
Partial Public Class Invo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the Mazak Variaxis J300 and unchecks every other machine item, so only one machine
    ''' is checked at a time. The axis, plane, incremental and helical options that other machine
    ''' selections hide or disable are shown and enabled again here.
    ''' </summary>
    Private Sub MazakVariaxisJ300ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MazakVariaxisJ300ToolStripMenuItem.Click

        MazakVariaxisToolStripMenuItem.Checked = False

        GrobSiemens840DToolStripMenuItem.Checked = False

        MazakIntegrexToolStripMenuItem.Checked = False

        FresadoraCNCISOToolStripMenuItem.Checked = False

        CustomizadaToolStripMenuItem.Checked = False

        MazakVariaxisJ300ToolStripMenuItem.Checked = True

        MazakIntegrexI300ToolStripMenuItem.Checked = False

        OkumaMultusU300ToolStripMenuItem.Checked = False

        ' Each machine item writes its own value to MAQCOM: 6 here, and 7 and 8 in the other two
        ' machine handlers below.
        MAQCOM = 6

        IncrementalOPT.Checked = False
        IncrementalOPT.Enabled = True
        IncrementalOPT.Visible = True

        ' Setting EixoA, EixoB and EixoC can raise their CheckedChanged handlers, which enable or
        ' disable the helical boxes; that happens only when a value actually changes.
        EixoA.Visible = True
        EixoA.Checked = False
        EixoA.Enabled = True
        EixoB.Visible = True
        EixoB.Checked = False
        EixoB.Enabled = True
        EixoC.Visible = True
        EixoC.Checked = True
        EixoC.Enabled = True
        InvEixoAng.Visible = True
        InvEixoAng.Enabled = True

        Planoxyz.Visible = True
        Planoxyz.Checked = False
        Planoxyz.Enabled = True
        PlanoF5X.Checked = True
        PlanoF5X.Visible = True
        PlanoF5X.Enabled = True
        Planoyzx.Visible = True
        Planoyzx.Checked = False
        Planoyzx.Enabled = True

        ' The picture set differs per machine: here PictureBox4 and PB5 are shown, the handler
        ' that sets MAQCOM to 7 shows PictureBox1, and the one that sets 8 shows PictureBox2 with
        ' PictureOKUMA13.
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox4.Visible = True
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = True

        ' EixoAHel and EixoBHel are re-enabled explicitly, but EixoCHel only gets Visible, so its
        ' Enabled and Checked state is whatever the axis handlers left, e.g. disabled if EixoC
        ' just changed to checked.
        EixoAHel.Visible = True
        EixoAHel.Enabled = True
        EixoBHel.Visible = True
        EixoBHel.Enabled = True
        EixoCHel.Visible = True
        InvEixoAngHel.Visible = True
        InvEixoAngHel.Enabled = True


    End Sub

    ''' <summary>
    ''' Sets MAQCOM to 7 and narrows the options to a single C axis in the xyz plane: incremental,
    ''' A, B, angle inversion and the other two planes are unchecked, disabled and hidden, and of
    ''' the helical boxes only EixoBHel stays.
    ''' </summary>
    Private Sub MazakIntegrexI300ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MazakIntegrexI300ToolStripMenuItem.Click

        MazakIntegrexToolStripMenuItem.Checked = False

        GrobSiemens840DToolStripMenuItem.Checked = False

        FresadoraCNCISOToolStripMenuItem.Checked = False

        CustomizadaToolStripMenuItem.Checked = False

        MazakVariaxisToolStripMenuItem.Checked = False

        MazakVariaxisJ300ToolStripMenuItem.Checked = False

        MazakIntegrexI300ToolStripMenuItem.Checked = True

        OkumaMultusU300ToolStripMenuItem.Checked = False

        MAQCOM = 7


        IncrementalOPT.Checked = False
        IncrementalOPT.Enabled = False
        IncrementalOPT.Visible = False

        EixoA.Visible = False
        EixoA.Checked = False
        EixoA.Enabled = False
        EixoB.Visible = False
        EixoB.Checked = False
        EixoB.Enabled = False
        EixoC.Visible = True
        EixoC.Checked = True
        EixoC.Enabled = True
        InvEixoAng.Visible = False
        InvEixoAng.Enabled = False

        Planoxyz.Visible = True
        Planoxyz.Checked = True
        Planoxyz.Enabled = True
        PlanoF5X.Checked = False
        PlanoF5X.Visible = False
        PlanoF5X.Enabled = False
        Planoyzx.Visible = False
        Planoyzx.Checked = False
        Planoyzx.Enabled = False

        PictureBox1.Visible = True
        PictureBox2.Visible = False
        PictureBox4.Visible = False
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = False

        ' The helical boxes are set after EixoA, EixoB and EixoC, so these values override what
        ' their CheckedChanged handlers did; EixoBHel ends checked and enabled even though
        ' unchecking EixoB disables and unchecks it.
        EixoAHel.Checked = False
        EixoAHel.Enabled = False
        EixoAHel.Visible = False

        EixoBHel.Checked = True
        EixoBHel.Enabled = True
        EixoBHel.Visible = True

        EixoCHel.Checked = False
        EixoCHel.Enabled = False
        EixoCHel.Visible = False

        InvEixoAngHel.Checked = False
        InvEixoAngHel.Enabled = False
        InvEixoAngHel.Visible = False

        ' Both buttons are enabled here and in the handler that sets MAQCOM to 8; the handler that
        ' sets 6 leaves them as they are.
        Criar_CNC.Enabled = True
        Button2.Enabled = True

    End Sub

    Private Sub Canal_central_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Canal_central.CheckedChanged

    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking. Checked shows the depth and D162Dc size fields and
    ''' hides the tool, lateral step, overstock and OPD1 to OPD3 options; unchecked reverses each of
    ''' those. PictureBox6 is shown either way.
    ''' </summary>
    Private Sub RBF162desb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBF162desb.CheckedChanged

        If RBF162desb.Checked Then

            Label25.Visible = True
            Prof162c.Visible = True
            D162Dc.Visible = True
            DferrDc.Visible = False
            LferrDc.Visible = False
            ' RcferrDc is disabled rather than hidden, so the value D162Dc_SelectedIndexChanged_1
            ' writes into it stays on screen.
            RcferrDc.Enabled = False
            Label12.Visible = False
            Passo_latc.Visible = False
            SobremetalDc.Visible = False
            Label23.Visible = False
            OPD1.Visible = False
            OPD2.Visible = False
            OPD3.Visible = False
            Label32.Visible = False

        Else

            Label25.Visible = False
            Prof162c.Visible = False
            D162Dc.Visible = False
            DferrDc.Visible = True
            LferrDc.Visible = True
            RcferrDc.Enabled = True
            Label12.Visible = True
            Passo_latc.Visible = True
            SobremetalDc.Visible = True
            Label23.Visible = True
            OPD1.Visible = True
            OPD2.Visible = True
            OPD3.Visible = True
            Label32.Visible = True

        End If

        PictureBox5.Visible = False
        PictureBox6.Visible = True
        PictureBox7.Visible = False


    End Sub

    ''' <summary>
    ''' There is no test of Checked, so PictureBox5 is shown on check and on uncheck alike;
    ''' RBF161desb_LostFocus hides it again.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBF161desb.CheckedChanged

        PictureBox5.Visible = True
        PictureBox6.Visible = False
        PictureBox7.Visible = False


    End Sub

    ''' <summary>
    ''' Runs the same on check and uncheck; besides showing PictureBox7 it restores the tool fields
    ''' RBF162desb hides, leaving SobremetalDc, Label23, OPD1 to OPD3 and Label32 as they are.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBDiscodesb.CheckedChanged

        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = True

        Label25.Visible = False
        Prof162c.Visible = False
        D162Dc.Visible = False
        DferrDc.Visible = True
        LferrDc.Visible = True
        RcferrDc.Enabled = True
        Label12.Visible = True
        Passo_latc.Visible = True

    End Sub

    ''' <summary>
    ''' GotFocus shows this field's hint picture and hides PictureBox5 to PictureBox7 so only one
    ''' picture is up; LostFocus hides them all.
    ''' </summary>
    Private Sub DUIc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DUIc.GotFocus

        PictureBox8.Visible = True
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False

    End Sub

    Private Sub DUIc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DUIc.LostFocus

        PictureBox8.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False

    End Sub

    Private Sub DUIc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DUIc.MouseUp

    End Sub

    Private Sub DUIc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DUIc.TextChanged

    End Sub

    ''' <summary>
    ''' Same pattern as DUIc, but PictureOKUMA13 is also hidden while the field has focus.
    ''' </summary>
    Private Sub Compr_rodac_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compr_rodac.GotFocus

        PictureBox10.Visible = True
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureOKUMA13.Visible = False

    End Sub

    Private Sub Compr_rodac_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Compr_rodac.LostFocus

        PictureBox10.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        ' PictureOKUMA13 comes back only while the machine item that shows it is checked; for any
        ' other machine it stays hidden.
        PictureOKUMA13.Visible = OkumaMultusU300ToolStripMenuItem.Checked

    End Sub

    Private Sub Compr_rodac_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Compr_rodac.TextChanged

    End Sub

    ''' <summary>
    ''' Same focus pattern as Compr_rodac, with PictureBox11 as the hint picture.
    ''' </summary>
    Private Sub Passo_usic_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Passo_usic.GotFocus

        PictureBox11.Visible = True
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureOKUMA13.Visible = False

    End Sub

    Private Sub Passo_usic_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Passo_usic.LostFocus

        PictureBox11.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureOKUMA13.Visible = OkumaMultusU300ToolStripMenuItem.Checked

    End Sub

    Private Sub Passo_usic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passo_usic.TextChanged

    End Sub

    ''' <summary>
    ''' Unlike Compr_rodac, focus leaves PictureOKUMA13 as it is, while LostFocus still sets it from
    ''' the machine item.
    ''' </summary>
    Private Sub FolgaRCc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolgaRCc.GotFocus

        PictureBox12.Visible = True
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False

    End Sub

    Private Sub FolgaRCc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolgaRCc.LostFocus

        PictureBox12.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureOKUMA13.Visible = OkumaMultusU300ToolStripMenuItem.Checked

    End Sub

    Private Sub FolgaRCc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolgaRCc.TextChanged

    End Sub

    ''' <summary>
    ''' Save As: asks for a file, stores its folder and name, updates the caption, then calls
    ''' Gravar_arquivo_invo; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub SalvarComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarComoToolStripMenuItem.Click

        If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim a As String

            a = SaveFileDialog2.FileName 'nome do arquivo

            ' caminhoinvo and nomeinvo are set before Gravar_arquivo_invo is called, so they
            ' already hold the new file while it runs; the caption also changes before the write.
            caminhoinvo = Achacaminhoinvo(a)
            nomeinvo = Achanomeinvo(a)

            ' The caption joins nomeinvo and nomearq with an underscore, e.g. "gear.txt" with
            ' nomearq "m1" gives "Fresamento evolvente: arquivo = gear.txt_m1".
            Me.Text = "Fresamento evolvente: arquivo = " + nomeinvo + "_" + nomearq

            Call Gravar_arquivo_invo()

        End If

    End Sub

    ''' <summary>
    ''' Returns the folder part of a path, trailing backslash included, by scanning back from the
    ''' last character to the first backslash met. For "C:\dir\gear.txt" (15 characters) the scan
    ''' stops at 7 and Mid(s, 1, 7) gives "C:\dir\". With no backslash, or an empty string, intPos
    ''' ends at 0 and the result is empty.
    ''' </summary>
    Function Achacaminhoinvo(ByVal sPathIn As String) As String
        Dim intPos As Integer
        Dim intLen As Integer
        intLen = Len(sPathIn)

        For intPos = intLen To 1 Step -1
            ' InStr("\", c) is 1 when c is a backslash, which VB treats as True, and 0 otherwise.
            If InStr("\", Mid(sPathIn, intPos, 1)) Then Exit For
        Next
        Achacaminhoinvo = Mid(sPathIn, 1, intPos)
    End Function


    ''' <summary>
    ''' Returns the part after the last backslash with the same backward scan. For "C:\dir\gear.txt"
    ''' the scan stops at 7 and Mid(s, 8, 15 - 7) gives "gear.txt"; with no backslash intPos is 0
    ''' and the whole string comes back. Joining the two functions' results gives the input path
    ''' again.
    ''' </summary>
    Function Achanomeinvo(ByVal sFileIn As String) As String
        Dim intPos As Integer
        Dim intLen As Integer
        intLen = Len(sFileIn)

        For intPos = intLen To 1 Step -1
            If InStr("\", Mid(sFileIn, intPos, 1)) Then Exit For
        Next
        Achanomeinvo = Mid(sFileIn, intPos + 1, Len(sFileIn) - intPos)
    End Function

    ''' <summary>
    ''' Any nomeinvo other than "Fresamento" is written at once with the stored caminhoinvo and
    ''' nomeinvo; while the name still equals "Fresamento" this acts like Save As and asks for a
    ''' file first, and a cancelled dialog writes nothing.
    ''' </summary>
    Private Sub SalvarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarToolStripMenuItem.Click

        If nomeinvo <> "Fresamento" Then

            Call Gravar_arquivo_invo()

        Else

            If SaveFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim a As String

                a = SaveFileDialog2.FileName 'nome do arquivo

                caminhoinvo = Achacaminhoinvo(a)
                nomeinvo = Achanomeinvo(a)

                Me.Text = "Fresamento evolvente: arquivo = " + nomeinvo + "_" + nomearq

                Call Gravar_arquivo_invo()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Open sets caminhoinvo and nomeinvo from the chosen file before calling Ler_arquivo_invo;
    ''' unlike saving, the caption shows nomeinvo alone.
    ''' </summary>
    Private Sub AbrirToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbrirToolStripMenuItem.Click

        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim a As String
            a = OpenFileDialog2.FileName 'nome do arquivo
            caminhoinvo = Achacaminhoinvo(a)
            nomeinvo = Achanomeinvo(a)

            Me.Text = "Fresamento evolvente: arquivo = " + nomeinvo

            Call Ler_arquivo_invo()

        End If

    End Sub

    ''' <summary>
    ''' Acts only while RBF162desb is checked. Index 0 gives diameter 90 with RcferrDc 0.8, index 1
    ''' gives 120 with 1.2; any other index, including -1 for no selection, leaves Dferrd and both
    ''' fields unchanged.
    ''' </summary>
    Private Sub D162Dc_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D162Dc.SelectedIndexChanged

        If RBF162desb.Checked Then

            If D162Dc.SelectedIndex = 0 Then
                Dferrd = 90
                DferrDc.Text = 90
                ' Assigning numbers to Text relies on implicit conversion, which formats 0.8 and
                ' 1.2 with the current culture's decimal separator.
                RcferrDc.Text = 0.8
            End If

            If D162Dc.SelectedIndex = 1 Then
                Dferrd = 120
                DferrDc.Text = 120
                RcferrDc.Text = 1.2
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same two-entry table as D162Dc, but gated on RBF162 and writing Dferr, Dferrc and Rcferrc
    ''' instead.
    ''' </summary>
    Private Sub D162c_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles D162c.SelectedIndexChanged


        If RBF162.Checked Then

            If D162c.SelectedIndex = 0 Then
                Dferr = 90
                Dferrc.Text = 90
                Rcferrc.Text = 0.8
            End If

            If D162c.SelectedIndex = 1 Then
                Dferr = 120
                Dferrc.Text = 120
                Rcferrc.Text = 1.2
            End If

        End If

    End Sub

    Private Sub SaveFileDialog2_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog2.FileOk

    End Sub

    ''' <summary>
    ''' Each axis handler disables and unchecks the helical box of the same letter and enables the
    ''' other two, e.g. a change on EixoA leaves EixoBHel and EixoCHel enabled and EixoAHel off.
    ''' They run on check and uncheck alike, so the last of the three to change decides the helical
    ''' state.
    ''' </summary>
    Private Sub EixoA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EixoA.CheckedChanged

        EixoAHel.Enabled = False
        EixoAHel.Checked = False
        EixoBHel.Enabled = True
        EixoCHel.Enabled = True

    End Sub

    Private Sub EixoB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EixoB.CheckedChanged

        EixoAHel.Enabled = True
        EixoBHel.Enabled = False
        EixoBHel.Checked = False
        EixoCHel.Enabled = True

    End Sub

    Private Sub EixoC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EixoC.CheckedChanged

        EixoAHel.Enabled = True
        EixoBHel.Enabled = True
        EixoCHel.Enabled = False
        EixoCHel.Checked = False

    End Sub

    ''' <summary>
    ''' Sets MAQCOM to 8 with the same C axis, xyz plane and helical layout as the handler that sets
    ''' 7; it differs in showing PictureBox2 and PictureOKUMA13 and in leaving IncrementalOPT's
    ''' visibility as it was.
    ''' </summary>
    Private Sub OkumaMultusU300ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkumaMultusU300ToolStripMenuItem.Click

        MazakIntegrexToolStripMenuItem.Checked = False

        GrobSiemens840DToolStripMenuItem.Checked = False

        FresadoraCNCISOToolStripMenuItem.Checked = False

        CustomizadaToolStripMenuItem.Checked = False

        MazakVariaxisToolStripMenuItem.Checked = False

        MazakVariaxisJ300ToolStripMenuItem.Checked = False

        MazakIntegrexI300ToolStripMenuItem.Checked = False

        OkumaMultusU300ToolStripMenuItem.Checked = True

        MAQCOM = 8

        IncrementalOPT.Checked = False
        IncrementalOPT.Enabled = False

        EixoA.Visible = False
        EixoA.Checked = False
        EixoA.Enabled = False
        EixoB.Visible = False
        EixoB.Checked = False
        EixoB.Enabled = False
        EixoC.Visible = True
        EixoC.Checked = True
        EixoC.Enabled = True
        InvEixoAng.Visible = False
        InvEixoAng.Enabled = False

        Planoxyz.Visible = True
        Planoxyz.Checked = True
        Planoxyz.Enabled = True
        PlanoF5X.Checked = False
        PlanoF5X.Visible = False
        PlanoF5X.Enabled = False
        Planoyzx.Visible = False
        Planoyzx.Checked = False
        Planoyzx.Enabled = False

        PictureBox1.Visible = False
        PictureBox2.Visible = True
        PictureBox4.Visible = False
        ' The LostFocus handlers of Compr_rodac, Passo_usic and FolgaRCc read this item's Checked
        ' state to bring PictureOKUMA13 back.
        PictureOKUMA13.Visible = True
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True
        PB5.Visible = False

        EixoAHel.Checked = False
        EixoAHel.Enabled = False
        EixoAHel.Visible = False

        EixoBHel.Checked = True
        EixoBHel.Enabled = True
        EixoBHel.Visible = True

        EixoCHel.Checked = False
        EixoCHel.Enabled = False
        EixoCHel.Visible = False

        InvEixoAngHel.Checked = False
        InvEixoAngHel.Enabled = False
        InvEixoAngHel.Visible = False

        ' Criar_CNC and Button2 stay disabled until a machine is chosen.
        Criar_CNC.Enabled = True
        Button2.Enabled = True

    End Sub

    Private Sub OPD1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPD1.CheckedChanged

    End Sub

    Private Sub OPD2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPD2.CheckedChanged

    End Sub

    ''' <summary>
    ''' The OPD layout changes on focus, not on CheckedChanged, whose handlers are empty. OPD1 and
    ''' OPD2 show the overstock and lateral step fields and hide the Label33, Label34, Button3,
    ''' DUDesbIncl1c and DUeixoB1c group; OPD3 does the reverse.
    ''' </summary>
    Private Sub OPD1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD1.GotFocus

        ODP1pic.Visible = True

        Label23.Visible = True
        Label12.Visible = True
        SobremetalDc.Visible = True
        Passo_latc.Visible = True
        Label33.Visible = False
        Label34.Visible = False
        Button3.Visible = False
        DUDesbIncl1c.Visible = False
        DUeixoB1c.Visible = False

    End Sub

    ''' <summary>
    ''' LostFocus only hides the option's picture, so the field layout chosen on focus stays after
    ''' focus moves on.
    ''' </summary>
    Private Sub OPD1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD1.LostFocus

        ODP1pic.Visible = False

    End Sub

    Private Sub OPD2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD2.GotFocus

        ODP2pic.Visible = True

        Label23.Visible = True
        Label12.Visible = True
        SobremetalDc.Visible = True
        Passo_latc.Visible = True
        Label33.Visible = False
        Label34.Visible = False
        Button3.Visible = False
        DUDesbIncl1c.Visible = False
        DUeixoB1c.Visible = False

    End Sub

    Private Sub OPD2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD2.LostFocus

        ODP2pic.Visible = False

    End Sub

    Private Sub RBF161desb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBF161desb.LostFocus

        PictureBox5.Visible = False

    End Sub

    Private Sub OPD3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPD3.CheckedChanged

    End Sub

    ''' <summary>
    ''' Also hides Label25 and Prof162c, which RBF162desb shows when checked.
    ''' </summary>
    Private Sub OPD3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD3.GotFocus


        Label23.Visible = False
        Label25.Visible = False
        Label12.Visible = False
        Prof162c.Visible = False
        SobremetalDc.Visible = False
        Passo_latc.Visible = False
        Label33.Visible = True
        Label34.Visible = True
        Button3.Visible = True
        DUDesbIncl1c.Visible = True
        DUeixoB1c.Visible = True

    End Sub

    Private Sub OPD3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OPD3.LostFocus

    End Sub

    ''' <summary>
    ''' Button3 is visible only after OPD3 gets focus; clicking it shows the Desbaste_Elipse form.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Desbaste_Elipse.Visible = True

    End Sub

    Private Sub Distsegc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Distsegc.TextChanged

    End Sub

    Private Sub PictureOKUMA13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOKUMA13.Click

    End Sub

    Private Sub Sobre_corteFc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sobre_corteFc.TextChanged

    End Sub

    Private Sub Ndivusic_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ndivusic.TextChanged

    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub DferrDc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DferrDc.TextChanged

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler; the group box click
    ''' handlers below call the same muda_Roda1ouRoda2.
    ''' </summary>
    Private Sub Invo_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        muda_Roda1ouRoda2()

    End Sub

    Private Sub GroupBox8_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Enter

    End Sub

    ''' <summary>
    ''' Clicks on GroupBox8, GroupBox1, GroupBox6, GroupBox2 and GroupBox10 all go to
    ''' muda_Roda1ouRoda2, so a click inside any of these groups has the same effect.
    ''' </summary>
    Private Sub GroupBox8_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox8.MouseClick

        muda_Roda1ouRoda2()

    End Sub

    Private Sub GroupBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox1.MouseClick

        muda_Roda1ouRoda2()

    End Sub

    Private Sub GroupBox6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Enter

    End Sub

    Private Sub GroupBox6_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox6.MouseClick

        muda_Roda1ouRoda2()

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub GroupBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox2.MouseClick

        muda_Roda1ouRoda2()

    End Sub

    Private Sub GroupBox10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox10.Enter

    End Sub

    Private Sub GroupBox10_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GroupBox10.MouseClick

        muda_Roda1ouRoda2()

    End Sub

    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click

    End Sub

    Private Sub GroupBox9_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox9.Enter

    End Sub

    Private Sub ODP2pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ODP2pic.Click

    End Sub

    Private Sub Passo_latc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Passo_latc.TextChanged

    End Sub

    Private Sub analisegeo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analisegeo.CheckedChanged

        ' The title is set before Preview is shown: PrevInvoVao equal to 1 names roughing of the
        ' gap, any other value finishing of the tooth.
        If Definicoes.PrevInvoVao = 1 Then
            Preview.Text = "Preview - Fresamento evolvente - Desbaste do Vão"
        Else
            Preview.Text = "Preview - Fresamento evolvente - Acabamento do dente"
        End If

        If analisegeo.Checked Then

            Preview.Visible = True

            ' Folha1.analisegeo is cleared in both branches, so after this handler runs that box
            ' is off whatever the state here.
            Folha1.analisegeo.Checked = False

            ' While Preview is open from here its CheckBox1, CheckBox2 and Monta_CkBox8 are
            ' cleared and the last two hidden; closing restores all three checked and visible.
            Preview.CheckBox1.Checked = False
            Preview.CheckBox2.Checked = False
            Preview.CheckBox2.Visible = False
            Preview.Monta_CkBox8.Checked = False
            Preview.Monta_CkBox8.Visible = False

        Else

            Preview.Visible = False
            Folha1.analisegeo.Checked = False

            Preview.CheckBox1.Checked = True
            Preview.CheckBox2.Checked = True
            Preview.CheckBox2.Visible = True
            Preview.Monta_CkBox8.Checked = True
            Preview.Monta_CkBox8.Visible = True

        End If

        ' PrevInvoyn is set to 1 on both checking and unchecking.
        Definicoes.PrevInvoyn = 1

    End Sub


End Class
