' Holds the event handlers of the involute-milling form. Load derives the output file name from
' nomearq, writes a header into Matrix_acab.txt and sets MAQCOM to 0. The machine menu items each
' set MAQCOM to a code from 1 to 5 and set the axis and plane options and pictures to suit. The
' tool and plane controls switch which pictures and fields are shown. The two generate buttons
' read speed and feed from text boxes into shared variables, then call ptos_invo_2 (finishing) or
' Desb_vao_1 (disc roughing). Each run records which one ran in PrevInvoVao (0 or 1) and enables
' analisegeo.
Partial Class Invo
    Inherits System.Windows.Forms.Form

    Private Sub Criar_CNC_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Criar_CNC.Click
        ' Matrix_acab.txt is emptied, not deleted, for each finishing run: a run with tool 162
        ' writes no tool lines into it, and the next run and the preview still need the file.
        IO.File.WriteAllText(caminho & "Matrix_acab.txt", "")
        ' CInt throws InvalidCastException on text that is not a number, which stops the handler
        ' before ptos_invo_2 runs. Fractional text is rounded to an integer, with halves going to
        ' the even number (for example "2.5" becomes 2).
        RPMacab = CInt(RPMacabc.Text)                                                           'RPMacab é a rotação usada
        AVANCOacab = CInt(AVANCOacabc.Text)                                                      ' AVANCOacab é o avanço usado 
        ' ptos_invo_2 reads RPMacab and AVANCOacab, so they must be set on the lines above before
        ' this call.
        ptos_invo_2()                                                                           'cria a eq da invo a partir da roda dentada

        ' A value of 0 records that the last run was finishing. Button2 sets 1 for roughing.
        PrevInvoVao = 0
        analisegeo.Enabled = True
    End Sub
    Private Sub mostr_CNC_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mostr_CNC.CheckedChanged

        ' Checked shows the log at 600x720. Unchecked hides it and sets it back to 418x685.
        If mostr_CNC.Checked = True Then
            LOGform.Visible = True
            LOGform.Width = 600
            LOGform.Height = 720
        Else
            LOGform.Visible = False
            LOGform.Width = 418
            LOGform.Height = 685
        End If
    End Sub
    Private Sub Invo_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        LOGform.Text = "Pontos da evolvente"
        ' Runs only when the form really closes. Button1 only hides the form, so this reset does
        ' not happen then.
        invoabertoarq = 0
    End Sub
    Private Sub Invo_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim arqbruto As String
        Dim finome As Integer
        Dim comp As Integer
        ' Sets these values again on every load, so they do not keep their values from a form that
        ' was opened earlier.
        Alinhape = 1.0
        Call muda_Roda1ouRoda2()
        ' 0 means no machine is chosen yet. The menu handlers below set 1 (Grob), 2 (Mazak
        ' Integrex), 3 (ISO mill), 4 (Customizada) or 5 (Mazak Variaxis).
        MAQCOM = 0
        comp = Len(nomearq)
        finome = comp
        ' Scans nomearq backwards for the last "." to remove the extension. For "roda.dat" (length
        ' 8), finome goes 8, 7, 6, then stops at 5, so arqbruto is "roda". For "a.b.txt" it is
        ' "a.b".
        Do While finome >= 1
            If InStr(".", Mid(nomearq, finome, 1)) Then
                Exit Do
            End If
            finome = finome - 1
        Loop
        ' A name with no ".", or an empty name, leaves finome at 0, and Mid with a length of -1
        ' raises ArgumentException.
        arqbruto = Mid(nomearq, 1, finome - 1)
        Me.BackColor = fundocolor
        ' The title uses nomeinvo before the next line extends it. With nomeinvo "X", the title
        ' ends "X_roda" and the save name becomes "X_roda.evordt".
        Me.Text = "fresamento evolvente: arquivo = " & nomeinvo & "_" & arqbruto
        nomeinvo = nomeinvo & "_" & arqbruto & ".evordt"
        SaveFileDialog2.FileName = nomeinvo
        ' CreateText replaces any existing Matrix_acab.txt and writes only the header.
        ' Criar_CNC_Click later empties the file again before each finishing run.
        Using sw As IO.StreamWriter = IO.File.CreateText(caminho & "Matrix_acab.txt")
            sw.WriteLine("Pontos da ferramenta de acabamento")
        End Using
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        ' CheckedChanged fires both when RadioButton2 becomes checked and when it becomes
        ' unchecked, so muda_Roda1ouRoda2 runs on every toggle.
        Call muda_Roda1ouRoda2()
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub
    Private Sub Dlimusic_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Dlimusic.Enter

    End Sub
    Private Sub Dlimusic_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Dlimusic.GotFocus
        ' While Dlimusic has focus only PictureBox9 is shown. Leaving the field hides every
        ' picture, including the tool picture the tool buttons had shown, and shows the Okuma
        ' picture again while that machine is chosen.
        PictureBox9.Visible = True
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        PictureOKUMA13.Visible = False
    End Sub
    Private Sub Dlimusic_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Dlimusic.LostFocus
        PictureBox9.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False
        ' The Okuma picture follows the menu check, so it only comes back when that machine is
        ' chosen.
        PictureOKUMA13.Visible = OkumaMultusU300ToolStripMenuItem.Checked
    End Sub
    Private Sub Dlimusic_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Dlimusic.TextChanged

    End Sub
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        ' Hiding keeps the form and all its control values. FormClosed does not run, so
        ' invoabertoarq is not cleared.
        Me.Visible = False
    End Sub
    Private Sub Label11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label11.Click

    End Sub
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        ' Same parsing as the finishing run: text that is not a number throws here, before
        ' Desb_vao_1 is called.
        RPMdesb = CInt(RPMdesbc.Text)                       'RPMdesb é a rotação usada
        AVANCOdesb = CInt(AVANCOdesbc.Text)                   ' AVANCOdesb é o avanço usado 
        Call Desb_vao_1()                                    ' desbaste fresa de disco
        ' 1 records that the last run was roughing, in contrast to the 0 set by Criar_CNC_Click.
        PrevInvoVao = 1
        analisegeo.Enabled = True
    End Sub
    Private Sub Label23_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub GrobSiemens840DToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GrobSiemens840DToolStripMenuItem.Click
        ' Each machine handler checks its own item and unchecks the other seven by hand, so only
        ' one machine shows as selected.
        GrobSiemens840DToolStripMenuItem.Checked = True
        MazakIntegrexToolStripMenuItem.Checked = False
        FresadoraCNCISOToolStripMenuItem.Checked = False
        CustomizadaToolStripMenuItem.Checked = False
        MazakVariaxisToolStripMenuItem.Checked = False
        MazakVariaxisJ300ToolStripMenuItem.Checked = False
        MazakIntegrexI300ToolStripMenuItem.Checked = False
        OkumaMultusU300ToolStripMenuItem.Checked = False
        MAQCOM = 1
        IncrementalOPT.Checked = True
        EixoA.Visible = True
        EixoA.Checked = False

        EixoB.Visible = True
        EixoB.Checked = True
        EixoC.Visible = True
        EixoC.Checked = False
        InvEixoAng.Visible = True
        Planoxyz.Visible = True
        ' Changing the plane Checked values fires their CheckedChanged handlers, which change
        ' PictureBox1, 2 and 4. The picture lines that follow run afterwards and set the final
        ' state.
        Planoxyz.Checked = False
        PlanoF5X.Checked = True
        PlanoF5X.Visible = True
        Planoyzx.Visible = True
        Planoyzx.Checked = False

        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox4.Visible = True
        PictureOKUMA13.Visible = False

        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        ' Among the handlers shown, PB5 is visible only for Grob and Mazak Variaxis.
        PB5.Visible = True

    End Sub
    Private Sub MazakIntegrexToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MazakIntegrexToolStripMenuItem.Click
        MazakIntegrexToolStripMenuItem.Checked = True
        GrobSiemens840DToolStripMenuItem.Checked = False
        FresadoraCNCISOToolStripMenuItem.Checked = False
        CustomizadaToolStripMenuItem.Checked = False
        MazakVariaxisToolStripMenuItem.Checked = False
        MazakVariaxisJ300ToolStripMenuItem.Checked = False
        MazakIntegrexI300ToolStripMenuItem.Checked = False
        OkumaMultusU300ToolStripMenuItem.Checked = False
        MAQCOM = 2
        ' Grob and Mazak Integrex turn incremental output on. ISO, Customizada and Variaxis turn
        ' it off.
        IncrementalOPT.Checked = True
        EixoA.Visible = True
        EixoA.Checked = False
        EixoB.Visible = True
        EixoB.Checked = False
        EixoC.Visible = True
        ' Mazak Integrex differs from Grob by selecting axis C instead of B, and plane xyz instead
        ' of F5X.
        EixoC.Checked = True
        InvEixoAng.Visible = True
        Planoxyz.Visible = True
        Planoxyz.Checked = True
        PlanoF5X.Checked = False
        PlanoF5X.Visible = True
        Planoyzx.Visible = True
        Planoyzx.Checked = False


        PictureBox1.Visible = True
        PictureBox2.Visible = False
        PictureBox4.Visible = False
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = False
    End Sub
    Private Sub FresadoraCNCISOToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FresadoraCNCISOToolStripMenuItem.Click
        FresadoraCNCISOToolStripMenuItem.Checked = True
        GrobSiemens840DToolStripMenuItem.Checked = False
        MazakIntegrexToolStripMenuItem.Checked = False
        CustomizadaToolStripMenuItem.Checked = False
        MazakVariaxisToolStripMenuItem.Checked = False
        MazakVariaxisJ300ToolStripMenuItem.Checked = False
        MazakIntegrexI300ToolStripMenuItem.Checked = False
        OkumaMultusU300ToolStripMenuItem.Checked = False
        MAQCOM = 3
        IncrementalOPT.Checked = False
        EixoA.Visible = True
        EixoA.Checked = True
        EixoB.Visible = True
        EixoB.Checked = False
        EixoC.Visible = True
        EixoC.Checked = False
        InvEixoAng.Visible = True
        Planoxyz.Visible = True
        Planoxyz.Checked = True
        PlanoF5X.Checked = False
        PlanoF5X.Visible = True
        Planoyzx.Visible = True
        Planoyzx.Checked = False

        PictureBox1.Visible = True
        PictureBox2.Visible = False
        PictureBox4.Visible = False
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = False
    End Sub
    Private Sub CustomizadaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CustomizadaToolStripMenuItem.Click
        CustomizadaToolStripMenuItem.Checked = True
        GrobSiemens840DToolStripMenuItem.Checked = False
        MazakIntegrexToolStripMenuItem.Checked = False
        FresadoraCNCISOToolStripMenuItem.Checked = False
        MazakVariaxisToolStripMenuItem.Checked = False
        MazakVariaxisJ300ToolStripMenuItem.Checked = False
        MazakIntegrexI300ToolStripMenuItem.Checked = False
        OkumaMultusU300ToolStripMenuItem.Checked = False
        MAQCOM = 4
        IncrementalOPT.Checked = False
        EixoA.Visible = True
        EixoA.Checked = True
        EixoB.Visible = True
        EixoB.Checked = False
        EixoC.Visible = True
        EixoC.Checked = False
        InvEixoAng.Visible = True
        Planoxyz.Visible = True
        Planoxyz.Checked = True
        PlanoF5X.Checked = False
        PlanoF5X.Visible = True
        Planoyzx.Visible = True
        Planoyzx.Checked = False

        PictureBox1.Visible = True
        ' Customizada shows all three plane pictures together, so one picture is not chosen here.
        PictureBox2.Visible = True
        PictureBox4.Visible = True
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = False
    End Sub

    Private Sub Sobre_cortec_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Sobre_cortec.TextChanged

    End Sub


    Private Sub OpçõesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpçõesToolStripMenuItem.Click

        Opções_invo.Visible = True

    End Sub


    Private Sub MazakVariaxisToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MazakVariaxisToolStripMenuItem.Click
        MazakVariaxisToolStripMenuItem.Checked = True
        GrobSiemens840DToolStripMenuItem.Checked = False
        MazakIntegrexToolStripMenuItem.Checked = False
        FresadoraCNCISOToolStripMenuItem.Checked = False
        CustomizadaToolStripMenuItem.Checked = False
        MazakVariaxisJ300ToolStripMenuItem.Checked = False
        MazakIntegrexI300ToolStripMenuItem.Checked = False
        OkumaMultusU300ToolStripMenuItem.Checked = False
        MAQCOM = 5
        IncrementalOPT.Checked = False
        ' Variaxis hides axes A and B, the xyz and yzx planes and InvEixoAng, which leaves C and
        ' F5X as the only options shown.
        EixoA.Visible = False
        EixoA.Checked = False
        EixoB.Visible = False
        EixoB.Checked = False
        EixoC.Visible = True
        EixoC.Checked = True
        InvEixoAng.Visible = False

        Planoxyz.Visible = False
        Planoxyz.Checked = False
        PlanoF5X.Checked = True
        PlanoF5X.Visible = True
        PlanoF5X.Enabled = True
        Planoyzx.Visible = False
        Planoyzx.Checked = False

        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox4.Visible = True
        PictureOKUMA13.Visible = False
        Label13.Visible = True
        Label14.Visible = True
        Label22.Visible = True

        PB5.Visible = True

        ' Among the handlers shown, only this one enables both generate buttons.
        Criar_CNC.Enabled = True
        Button2.Enabled = True

    End Sub


    Private Sub GroupBox7_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles GroupBox7.Enter

    End Sub
    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBF161.CheckedChanged
        ' Acts only when this button becomes checked. CheckedChanged also fires on the button
        ' being unchecked, and acting then would undo what the newly checked tool set up.
        If RBF161.Checked = True Then
            PictureBox5.Visible = True
            PictureBox6.Visible = False
            PictureBox7.Visible = False
            ' Tools 161 and disco use the Dferrc and Lferrc fields and an editable Rcferrc. Tool
            ' 162 instead shows D162c and disables Rcferrc.
            D162c.Visible = False
            Dferrc.Visible = True
            Lferrc.Visible = True
            Rcferrc.Enabled = True
        End If
    End Sub
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBF162.CheckedChanged
        If RBF162.Checked = True Then
            PictureBox5.Visible = False
            PictureBox6.Visible = True
            PictureBox7.Visible = False
            D162c.Visible = True
            Dferrc.Visible = False
            Lferrc.Visible = False
            Rcferrc.Enabled = False
        End If
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBdisco.CheckedChanged
        If RBdisco.Checked = True Then
            PictureBox5.Visible = False
            PictureBox6.Visible = False
            PictureBox7.Visible = True
            D162c.Visible = False
            Dferrc.Visible = True
            Lferrc.Visible = True
            Rcferrc.Enabled = True
        End If
    End Sub

    Private Sub Planoxyz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Planoxyz.CheckedChanged
        ' These plane handlers do not test Checked, so they also run when their plane is
        ' unchecked. The picture shown then depends on which handler ran last.
        PictureBox1.Visible = True
        PictureBox2.Visible = False
        PictureBox4.Visible = False

    End Sub

    Private Sub Planoyzx_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Planoyzx.CheckedChanged
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox4.Visible = True

    End Sub

    Private Sub PlanoF5X_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanoF5X.CheckedChanged
        PictureBox1.Visible = False
        PictureBox2.Visible = True
        PictureBox4.Visible = False

    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesbdiscoCheckBox1.CheckedChanged
        ' The disc-roughing button and its parameter group are shown only while this box is
        ' checked.
        If DesbdiscoCheckBox1.Checked = True Then
            Button2.Visible = True
            GroupDESB11.Visible = True
        Else
            Button2.Visible = False
            GroupDESB11.Visible = False
        End If

    End Sub

    Private Sub Desbwith162_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

    End Sub
    Private Sub MáquinaCNCToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MáquinaCNCToolStripMenuItem.Click

    End Sub
End Class
