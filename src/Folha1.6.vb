' Folha1 is the main calculation form, and its handlers do three jobs. Menu items and Button1 open
' other windows by setting their Visible property. Pointing at a result field shows a picture box
' explaining that value, and leaving the field calls Desliga_todas_imagens to hide the pictures
' again. The remaining handlers exit the program, save the results to a text file, or add values
' to the log window. The handlers share module-level state: salvofinal, textoinvalido, caminho,
' nomearq, nomearqtxt, Internayes, Z1, Z2, logonoff and logrd. The save commands refuse to run
' while textoinvalido is 2, which Invalida_Z1_1 and Invalida_Z2_1 set.
Partial Public Class Folha1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Only sets Visible to True, so the window appears with whatever state it already holds;
    ''' nothing is reset or passed to it here.
    ''' </summary>
    Private Sub CálculoDoMóduloPelosDiâmetrosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CálculoDoMóduloPelosDiâmetrosToolStripMenuItem.Click
        ER_M_pelos_Diametros.Visible = True
    End Sub

    Private Sub RedutorEpicicloidalTEPSimplesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedutorEpicicloidalTEPSimplesToolStripMenuItem.Click
        Epicicloidal.Visible = True
    End Sub

    Private Sub MNc_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MNc.MouseDoubleClick

    End Sub
    Private Sub CônicasDeDentesRetosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CônicasDeDentesRetosToolStripMenuItem.Click
        Conica_dentes_retos.Visible = True
    End Sub
    Private Sub Folha1_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MsgBox("max")
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Folga_Engrenamento_v1.Visible = True
    End Sub





    ''' <summary>
    ''' MouseMove fires on every pointer movement over the field, so Visible is set to True over and
    ''' over; this does no harm because showing a picture box that is already shown changes nothing.
    ''' </summary>
    Private Sub NZ1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NZ1c.MouseMove
        PictureBox2.Visible = True
    End Sub

    ''' <summary>
    ''' The MouseLeave handlers on this form all call the same routine instead of hiding only their
    ''' own picture, so whichever picture a field showed is cleared.
    ''' </summary>
    Private Sub NZ1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NZ1c.MouseLeave
        Desliga_todas_imagens()
    End Sub


    Private Sub W1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W1c.TextChanged

    End Sub

    Private Sub W1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles W1c.MouseMove
        PictureBox2.Visible = True
    End Sub

    Private Sub W1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles W1c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub NZ2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NZ2c.MouseMove
        PictureBox2.Visible = True
    End Sub

    Private Sub NZ2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NZ2c.MouseLeave
        Desliga_todas_imagens()
    End Sub


    Private Sub W2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles W2c.TextChanged

    End Sub

    Private Sub W2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles W2c.MouseMove
        PictureBox2.Visible = True
    End Sub

    Private Sub W2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles W2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub Dpino1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dpino1c.MouseMove
        ' Internayes picks the picture set: 1 uses PictureBox3 and PictureBox8, 2 uses PictureBox4
        ' and PictureBox9, and any other value shows nothing. The parity test compares Z1/2 with
        ' its integer part. For Z1 = 20, 10 = 10, so the even picture is shown. For Z1 = 21, 10.5
        ' ≠ 10, so the odd picture is shown.
        If Internayes = 1 Then
            If Z1 / 2 = Int(Z1 / 2) Then PictureBox3.Visible = True Else PictureBox8.Visible = True
        End If
        If Internayes = 2 Then
            If Z1 / 2 = Int(Z1 / 2) Then PictureBox4.Visible = True Else PictureBox9.Visible = True
        End If

    End Sub

    Private Sub Dpino1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dpino1c.MouseLeave

        Desliga_todas_imagens()

    End Sub

    Private Sub MM1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MM1c.TextChanged

    End Sub

    ''' <summary>
    ''' Chooses the picture exactly as Dpino1c_MouseMove does, so both gear 1 measurement fields
    ''' show the same diagram.
    ''' </summary>
    Private Sub MM1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MM1c.MouseMove
        If Internayes = 1 Then
            If Z1 / 2 = Int(Z1 / 2) Then PictureBox3.Visible = True Else PictureBox8.Visible = True
        End If
        If Internayes = 2 Then
            If Z1 / 2 = Int(Z1 / 2) Then PictureBox4.Visible = True Else PictureBox9.Visible = True
        End If

    End Sub

    Private Sub MM1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MM1c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub Dpino2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dpino2c.MouseMove
        ' The picture here depends only on the parity of Z2: gear 2 is external whatever Internayes
        ' holds.
        If Z2 / 2 = Int(Z2 / 2) Then PictureBox3.Visible = True Else PictureBox8.Visible = True
    End Sub

    Private Sub Dpino2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dpino2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub MM2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MM2c.TextChanged

    End Sub

    ''' <summary>
    ''' Chooses the picture the same way as Dpino2c_MouseMove, by the parity of Z2 alone.
    ''' </summary>
    Private Sub MM2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MM2c.MouseMove
        If Z2 / 2 = Int(Z2 / 2) Then PictureBox3.Visible = True Else PictureBox8.Visible = True

    End Sub

    Private Sub MM2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MM2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    ''' <summary>
    ''' AD1c and AD2c share PictureBox5, so both gears show one common diagram.
    ''' </summary>
    Private Sub AD1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AD1c.MouseMove
        PictureBox5.Visible = True
    End Sub

    Private Sub AD2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AD2c.MouseMove
        PictureBox5.Visible = True
    End Sub

    Private Sub AD1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AD1c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub AD2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AD2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    ''' <summary>
    ''' FPDc and FPD2c share PictureBox6.
    ''' </summary>
    Private Sub FPDc_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FPDc.MouseMove
        PictureBox6.Visible = True

    End Sub

    Private Sub FPDc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FPDc.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub FPD2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles FPD2c.MouseMove
        PictureBox6.Visible = True
    End Sub

    Private Sub FPD2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles FPD2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    Private Sub RP1c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RP1c.TextChanged

    End Sub

    ''' <summary>
    ''' RP1c and RP2c share PictureBox7.
    ''' </summary>
    Private Sub RP1c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RP1c.MouseMove
        PictureBox7.Visible = True
    End Sub

    Private Sub RP1c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RP1c.MouseLeave
        Desliga_todas_imagens()
    End Sub
    Private Sub RP2c_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RP2c.TextChanged

    End Sub

    Private Sub RP2c_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RP2c.MouseMove
        PictureBox7.Visible = True
    End Sub

    Private Sub RP2c_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RP2c.MouseLeave
        Desliga_todas_imagens()
    End Sub

    ''' <summary>
    ''' A salvofinal of 0 means the data has not been saved. Every branch except a cancelled save
    ''' dialog ends with End, which stops the application at once, so no form closing events run.
    ''' </summary>
    Private Sub Sair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sair.Click
        If salvofinal = 0 Then
            Dim msg As String
            Dim style As MsgBoxStyle

            Dim title As String
            Dim response As MsgBoxResult

            msg = "Arquivo não salvo. Gravar arquivo antes de Sair?"   ' Define message.
            ' DefaultButton2 makes No the default button, so pressing Enter exits without saving.
            ' Critical adds the error icon.
            style = MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2    ' Define buttons.
            title = "Sair do Aplicativo"    ' Define title.
            ' Display message.
            response = MsgBox(msg, style, title)
            If response = MsgBoxResult.Yes Then
                ' Cancelling the file dialog returns the user to the form without exiting, and is
                ' the only branch here that does not reach End.
                If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                Dim nomecompletoarquivo As String

                nomecompletoarquivo = SaveFileDialog1.FileName
                ' Path, name and window title come from the chosen file before Gravar_arquivo
                ' runs. The save happens before End, so it completes before the program stops.
                caminho = Achacaminho(nomecompletoarquivo)
                nomearq = Achanome(nomecompletoarquivo)
                Me.Text = "Roda dentada - " & nomearq
                Gravar_arquivo()

                End
            Else
                End
            End If
        Else

            End

        End If

    End Sub

    Private Sub SalvarResultadosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarResultadosToolStripMenuItem.Click
        ' A value of 2 means a gear input changed after the last calculation, and the result
        ' fields were turned red. Saving is blocked so stale numbers are not written.
        If textoinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do cálculo antes de salvar")
        Else

            ' A text-file name of "roda" is treated as "no file chosen yet", and only then is the
            ' dialog shown. Any other name is reused, so the results are written again without a
            ' prompt.
            If Not nomearqtxt = "roda" Then
                Gravar_arquivo_Texto_1()
            Else
                ' Cancelling leaves at once, so no success message appears.
                If SaveFileDialog2.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                Dim nomecompletoarquivotxt As String
                nomecompletoarquivotxt = SaveFileDialog2.FileName
                ' caminho is the same variable used for the data file in Sair_Click, so picking a
                ' results file here also replaces the path kept for that save.
                caminho = Achacaminho(nomecompletoarquivotxt)
                nomearqtxt = Achanome(nomecompletoarquivotxt)
                Gravar_arquivo_Texto_1()
            End If
            ' The message appears after either branch, but nothing checks whether
            ' Gravar_arquivo_Texto_1 actually succeeded.
            MsgBox("Arquivo texto de resultados criado com sucesso.")
        End If

    End Sub

    ''' <summary>
    ''' Unlike the plain save command, this one always asks for a file and shows no success message.
    ''' </summary>
    Private Sub SalvarResultadosComoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvarResultadosComoToolStripMenuItem.Click
        If textoinvalido = 2 Then
            MsgBox("Dados desatualizados. Atualize os valores do cálculo antes de salvar")
        Else
            If (SaveFileDialog2.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
                Dim nomecompletoarquivotxt As String

                nomecompletoarquivotxt = SaveFileDialog2.FileName

                ' Storing the chosen path and name lets a later plain save write to this same file
                ' without asking again.
                caminho = Achacaminho(nomecompletoarquivotxt)
                nomearqtxt = Achanome(nomecompletoarquivotxt)
                Gravar_arquivo_Texto_1()

            End If
        End If
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub FE2c_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FE2c.DoubleClick
        ' Double-clicking the field logs it only when logonoff is 1. The whole log is kept in
        ' logrd and copied into the log window each time.
        If logonoff = 1 Then
            logrd = logrd & "Folga no dente 2 = " & FE2c.Text & System.Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            ' Placing the caret at the end of the text and scrolling to it keeps the newest log
            ' line in view after the box is refilled.
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If

    End Sub
End Class
