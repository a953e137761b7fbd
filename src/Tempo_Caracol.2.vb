' Drives the interactive side of a form that derives a set of result fields from user inputs,
' tracks whether those results still match the inputs, shows hint pictures while the pointer is
' over certain fields, and saves or prints the study. Editing an input runs a TextChanged handler
' that paints the dependent output boxes red and sets tempoinvalido to 2. Most of these handlers
' also hide Button1. The value 2 blocks two of the three save commands until the results are
' recomputed. Button3 starts that recomputation and then hands focus to Button2. Saving reuses the
' stored folder and name or asks for a path through SaveFileDialog4, splits it with Achacaminho
' and Achanome, and then calls Gravar_arquivo_Tempo_1 to write the file.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Tempo_Caracol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hidden by almost every input-change handler below, so it only comes back after something
    ''' outside these handlers shows it again.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One of the result boxes that every invalidating handler paints red, together with M2p, Mt,
    ''' S1p, S2p, St, HMS1p, HMS2p and HMSt.
    ''' </summary>
    Friend WithEvents M1p As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shared by all three save paths. Its FileName is the only source of a new path, and
    ''' cancelling it leaves the stored path and name unchanged.
    ''' </summary>
    Friend WithEvents SaveFileDialog4 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Only the checked transition does anything. Unchecking leaves the six input boxes editable
    ''' with black text, exactly as the last check left them.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked = True Then

            MnTCc.ForeColor = System.Drawing.Color.Black
            ZTCc.ForeColor = System.Drawing.Color.Black
            AlfaTCc.ForeColor = System.Drawing.Color.Black
            BetaTCc.ForeColor = System.Drawing.Color.Black
            DeTCc.ForeColor = System.Drawing.Color.Black
            DiTCc.ForeColor = System.Drawing.Color.Black

            ' Clearing ReadOnly is what lets the user type into these inputs. Each of them has a
            ' TextChanged handler that invalidates the results.
            MnTCc.ReadOnly = False
            ZTCc.ReadOnly = False
            AlfaTCc.ReadOnly = False
            BetaTCc.ReadOnly = False
            DeTCc.ReadOnly = False
            DiTCc.ReadOnly = False


            ' The same stale marking the input handlers apply: every derived box goes red, Button1
            ' is hidden and tempoinvalido becomes 2. Switching mode therefore forces a
            ' recomputation before the guarded saves will run.
            TextBox18.ForeColor = System.Drawing.Color.Red
            TextBox9.ForeColor = System.Drawing.Color.Red
            TextBox11.ForeColor = System.Drawing.Color.Red
            TextBox12.ForeColor = System.Drawing.Color.Red
            TextBox10.ForeColor = System.Drawing.Color.Red
            TextBox14.ForeColor = System.Drawing.Color.Red
            TextBox13.ForeColor = System.Drawing.Color.Red
            M1p.ForeColor = System.Drawing.Color.Red
            M2p.ForeColor = System.Drawing.Color.Red
            Mt.ForeColor = System.Drawing.Color.Red
            S1p.ForeColor = System.Drawing.Color.Red
            S2p.ForeColor = System.Drawing.Color.Red
            St.ForeColor = System.Drawing.Color.Red
            HMS1p.ForeColor = System.Drawing.Color.Red
            HMS2p.ForeColor = System.Drawing.Color.Red
            HMSt.ForeColor = System.Drawing.Color.Red
            Button1.Visible = False
            tempoinvalido = 2

        End If
    End Sub
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
    End Sub
    ''' <summary>
    ''' Full invalidation used by all six primary inputs (MnTCc, ZTCc, AlfaTCc, BetaTCc, DeTCc,
    ''' DiTCc). Every derived field, including TextBox18 and TextBox10, is painted red, because all
    ''' of them depend on these inputs.
    ''' </summary>
    Private Sub MnTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub

    ''' <summary>
    ''' Recomputes from the current inputs and marks the first results as fresh. It must run before
    ''' the guarded save commands will accept the study, because the input handlers leave
    ''' tempoinvalido at 2.
    ''' </summary>
    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' The String-to-Double assignment relies on implicit conversion. Text that cannot be read
        ' as a number, such as an empty box, raises an exception here before anything is written.
        Dim de As Double = DeTCc.Text
        Dim di As Double = DiTCc.Text
        Dim u As Double

        ' Half the difference of the two entries. For example, DeTCc = 100 and DiTCc = 80 give u =
        ' (100 - 80) / 2 = 10. If DiTCc is the larger value, u comes out negative.
        u = (de - di) / 2
        ' Writing TextBox18 does not re-invalidate anything, because TextBox18_TextChanged is
        ' empty.
        TextBox18.Text = u

        Tempo_caracol_Invalida.Tempo_invalida_1()

        ' These colors are set after the call, so they hold even if the call's own text edits fire
        ' TextChanged handlers that paint these boxes red. TextBox18 is blue to show it is freshly
        ' computed, and TextBox10 returns to black.
        TextBox18.ForeColor = System.Drawing.Color.Blue
        TextBox10.ForeColor = System.Drawing.Color.Black

        ' Enables Button2 and moves focus to it, pointing the user to the next step in the
        ' sequence.
        Button2.Enabled = True
        Button2.Focus()

    End Sub
    ''' <summary>
    ''' Partial invalidation: only the final result boxes and TextBox11 turn red, because this input
    ''' feeds TextBox11 and not the other intermediate boxes.
    ''' </summary>
    Private Sub TextBox21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged

        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same pattern as TextBox21_TextChanged, but the intermediate box it marks is TextBox12.
    ''' </summary>
    Private Sub TextBox23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged

        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same pattern, marking TextBox14 as the affected intermediate box.
    ''' </summary>
    Private Sub TextBox22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same pattern, marking TextBox13 as the affected intermediate box.
    ''' </summary>
    Private Sub TextBox24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2

    End Sub
    ''' <summary>
    ''' TextBox10 is itself a derived value, so a change to it leaves TextBox18 alone. It
    ''' invalidates the intermediate boxes TextBox9, 11, 12, 13 and 14 and every final box, since
    ''' those are computed after it.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
    End Sub
    Private Sub TextBox11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox11.MouseUp
    End Sub
    ''' <summary>
    ''' Each hover pair swaps one hint group for the default group of PictureBox4, Label36 and
    ''' Label37. MouseMove shows the field's hint and hides the default, and MouseLeave reverses
    ''' that. If a MouseMove handler is changed, its MouseLeave partner must restore the same
    ''' controls.
    ''' </summary>
    Private Sub TextBox11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.MouseLeave
        PictureBox1.Visible = False
        Label39.Visible = False
        Label40.Visible = False
        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True

    End Sub
    ''' <summary>
    ''' TextBox12 and TextBox13 share one hint group: PictureBox3 and Label38.
    ''' </summary>
    Private Sub TextBox12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.MouseLeave
        PictureBox3.Visible = False
        Label38.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True

    End Sub
    ''' <summary>
    ''' Runs on every pointer movement over the box. Repeatedly setting Visible to the same value
    ''' has no further effect, so continuous movement just keeps the hint shown.
    ''' </summary>
    Private Sub TextBox11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox11.MouseMove
        PictureBox1.Visible = True
        Label39.Visible = True
        Label40.Visible = True


        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox12.MouseMove
        PictureBox3.Visible = True
        Label38.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False

    End Sub
    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged

    End Sub
    Private Sub TextBox13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox13.MouseMove
        PictureBox3.Visible = True
        Label38.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.MouseLeave
        PictureBox3.Visible = False
        Label38.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True

    End Sub
    ''' <summary>
    ''' The hint depends on CheckBox2 at the moment the pointer moves. When it is checked,
    ''' PictureBox5 with Label41 to Label43 is shown; otherwise the PictureBox1 group that TextBox11
    ''' also uses is shown.
    ''' </summary>
    Private Sub TextBox14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox14.MouseMove
        If CheckBox2.Checked = True Then
            PictureBox5.Visible = True
            Label41.Visible = True
            Label42.Visible = True
            Label43.Visible = True

            PictureBox4.Visible = False
            Label36.Visible = False
            Label37.Visible = False
        Else
            PictureBox1.Visible = True
            Label39.Visible = True
            Label40.Visible = True

            PictureBox4.Visible = False
            Label36.Visible = False
            Label37.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Hides both possible hint groups, so the default group is restored correctly even if
    ''' CheckBox2 changed while the pointer was over the box.
    ''' </summary>
    Private Sub TextBox14_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.MouseLeave
        PictureBox5.Visible = False
        Label41.Visible = False
        Label42.Visible = False
        Label43.Visible = False

        PictureBox1.Visible = False
        Label39.Visible = False
        Label40.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True

    End Sub
    ''' <summary>
    ''' TextBox21 and TextBox22 share the PictureBox6, Label34 and Label35 hint group.
    ''' </summary>
    Private Sub TextBox21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox21.MouseMove
        PictureBox6.Visible = True
        Label34.Visible = True
        Label35.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox21_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox21.MouseLeave
        PictureBox6.Visible = False
        Label34.Visible = False
        Label35.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True
    End Sub

    Private Sub TextBox22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox22.MouseMove
        PictureBox6.Visible = True
        Label34.Visible = True
        Label35.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox22_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox22.MouseLeave
        PictureBox6.Visible = False
        Label34.Visible = False
        Label35.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True
    End Sub
    ''' <summary>
    ''' TextBox23 and TextBox24 share the PictureBox7, Label21 and Label33 hint group.
    ''' </summary>
    Private Sub TextBox23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox23.MouseMove
        PictureBox7.Visible = True
        Label21.Visible = True
        Label33.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox23_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox23.MouseLeave
        PictureBox7.Visible = False
        Label21.Visible = False
        Label33.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True
    End Sub
    Private Sub TextBox24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox24.MouseMove
        PictureBox7.Visible = True
        Label21.Visible = True
        Label33.Visible = True

        PictureBox4.Visible = False
        Label36.Visible = False
        Label37.Visible = False
    End Sub
    Private Sub TextBox24_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox24.MouseLeave
        PictureBox7.Visible = False
        Label21.Visible = False
        Label33.Visible = False

        PictureBox4.Visible = True
        Label36.Visible = True
        Label37.Visible = True
    End Sub
    Private Sub ZTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    Private Sub AlfaTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AlfaTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    Private Sub BetaTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BetaTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    Private Sub DeTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub

    Private Sub DiTCc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiTCc.TextChanged
        TextBox18.ForeColor = System.Drawing.Color.Red
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Affects only the final result boxes and leaves Button1 visible, unlike the handlers above.
    ''' Even so, tempoinvalido = 2 still blocks the guarded saves.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Marks every derived box except TextBox18. TextBox18 comes only from DeTCc and DiTCc in
    ''' Button3_Click_1, so it stays valid when this input changes.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same scope as TextBox17_TextChanged: everything downstream except TextBox18.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox9.ForeColor = System.Drawing.Color.Red
        TextBox11.ForeColor = System.Drawing.Color.Red
        TextBox12.ForeColor = System.Drawing.Color.Red
        TextBox10.ForeColor = System.Drawing.Color.Red
        TextBox14.ForeColor = System.Drawing.Color.Red
        TextBox13.ForeColor = System.Drawing.Color.Red
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Like TextBox2, this marks only the final result boxes and keeps Button1 visible.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same limited invalidation as TextBox2 and TextBox3.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same limited invalidation, touching only the final result boxes.
    ''' </summary>
    Private Sub TextBox15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    ''' <summary>
    ''' Same limited invalidation, touching only the final result boxes.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        M1p.ForeColor = System.Drawing.Color.Red
        M2p.ForeColor = System.Drawing.Color.Red
        Mt.ForeColor = System.Drawing.Color.Red
        S1p.ForeColor = System.Drawing.Color.Red
        S2p.ForeColor = System.Drawing.Color.Red
        St.ForeColor = System.Drawing.Color.Red
        HMS1p.ForeColor = System.Drawing.Color.Red
        HMS2p.ForeColor = System.Drawing.Color.Red
        HMSt.ForeColor = System.Drawing.Color.Red
        tempoinvalido = 2
    End Sub
    Private Sub MnTCc_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MnTCc.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' Unlike the other two save handlers, this one writes without checking tempoinvalido, so
    ''' results painted red can be saved.
    ''' </summary>
    Private Sub SalvarEstudoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarEstudoToolStripMenuItem.Click
        ' "Tempo_Corte" stands for a study not yet tied to a file. In that case the user is asked
        ' for a path; any other name is written to the path held from its previous save.
        If nomeTempo = "Tempo_Corte" Then
            If SaveFileDialog4.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim Caminho_arquivo As String = SaveFileDialog4.FileName

                ' The full path is split once: the folder part, which keeps its trailing
                ' backslash, goes to caminhoTempo and the bare file name to nomeTempo. Both must
                ' be set before Gravar_arquivo_Tempo_1 runs, since that routine is called with no
                ' arguments.
                caminhoTempo = Achacaminho(Caminho_arquivo)
                nomeTempo = Achanome(Caminho_arquivo)
                ' The window title shows the new name, and nomeTempo no longer equals
                ' "Tempo_Corte", so later saves skip the dialog.
                Me.Text = "Roda dentada - " + nomeTempo
                Gravar_arquivo_Tempo_1()
            End If

        Else

            Gravar_arquivo_Tempo_1()

        End If
    End Sub

    ''' <summary>
    ''' Returns everything up to and including the last backslash. For "C:\dados\estudo.tmp" (19
    ''' characters) the backward scan stops at position 9 and returns "C:\dados\". With no
    ''' backslash, or with an empty string, the loop ends with i = 0 and the result is "".
    ''' </summary>
    Public Function Achacaminho(ByVal sPathIn As String) As String
        Dim iStrLen As Integer
        Dim i As Integer

        iStrLen = Len(sPathIn)
        For i = iStrLen To 1 Step -1
            ' InStr with the one-character string as the searched text returns 1 only when that
            ' character is a backslash. This lets the scan exit at the last separator.
            If InStr("\", Mid$(sPathIn, i, 1)) <> 0 Then Exit For
        Next i
        Achacaminho = Mid$(sPathIn, 1, i)
    End Function
    ''' <summary>
    ''' Returns the text after the last backslash, using the same backward scan as Achacaminho. For
    ''' "C:\dados\estudo.tmp", i = 9 and the result is Mid$ from 10 for 10 characters, "estudo.tmp".
    ''' With no backslash, i ends at 0 and the whole input is returned.
    ''' </summary>
    Public Function Achanome(ByVal sFileIn As String) As String
        Dim i As Integer
        Dim iStrLen As Integer

        iStrLen = Len(sFileIn)
        For i = iStrLen To 1 Step -1
            If InStr("\", Mid$(sFileIn, i, 1)) <> 0 Then Exit For
        Next i

        ' The length Len - i counts exactly the characters after position i. A path ending in a
        ' backslash therefore gives "".
        Achanome = Mid$(sFileIn, i + 1, Len(sFileIn) - i)
    End Function

    ''' <summary>
    ''' Guarded save: refuses while tempoinvalido is 2, which every input TextChanged handler sets.
    ''' A study that has never been saved is first routed through the dialog.
    ''' </summary>
    Private Sub SalvarEstudoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarEstudoToolStripMenuItem1.Click
        If tempoinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do tempo antes de salvar")
        Else

            If nomeTempo = "Tempo_Corte" Then
                If SaveFileDialog4.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim Caminho_arquivo As String = SaveFileDialog4.FileName

                    caminhoTempo = Achacaminho(Caminho_arquivo)
                    nomeTempo = Achanome(Caminho_arquivo)
                    Me.Text = "Roda dentada - " + nomeTempo
                    Gravar_arquivo_Tempo_1()
                End If

            Else

                Gravar_arquivo_Tempo_1()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Save-as always asks for a path, even when the study already has one, and then replaces
    ''' caminhoTempo, nomeTempo and the title. Cancelling the dialog leaves all three as they were
    ''' and writes nothing.
    ''' </summary>
    Private Sub SalvarEstudoComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarEstudoComoToolStripMenuItem.Click
        ' Same staleness guard as the other guarded save, so a study cannot be saved under a new
        ' name while its results are marked out of date.
        If tempoinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do tempo antes de salvar")
        Else

            If SaveFileDialog4.ShowDialog = Windows.Forms.DialogResult.OK Then


                Dim Caminho_arquivo As String = SaveFileDialog4.FileName

                caminhoTempo = Achacaminho(Caminho_arquivo)
                nomeTempo = Achanome(Caminho_arquivo)
                Me.Text = "Roda dentada - " + nomeTempo
                Gravar_arquivo_Tempo_1()

            End If
        End If
    End Sub

    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged

    End Sub

    Private Sub RadioButton12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.CheckedChanged

    End Sub

    ''' <summary>
    ''' Intentionally has no effect: Button3 writes this box, and invalidating here would undo the
    ''' fresh state that Button3 sets.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged

    End Sub


    '==============================================================================================
    '                      Configurando impressão - janela de diálogo
    '==============================================================================================
    Private Sub ConfigurarImpressãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigurarImpressãoToolStripMenuItem.Click
        ' Binding PrintDocument4 makes the dialog show and edit that document's printer settings,
        ' so the choice applies to that document. The dialog result is not checked.
        Dim mDialogo As New PrintDialog()
        mDialogo.Document = PrintDocument4 'coloca como documento de impressão do form
        mDialogo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Closes the form. Hiding it afterwards only matters if Close did not take effect.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SairToolStripMenuItem.Click
        Me.Close()
        Me.Visible = False

    End Sub
End Class
