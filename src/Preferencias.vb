''' <summary>
''' Preferences window. It edits the shared values in Definicoes, applies colours and visibility to
''' Folha1, Preview and LOGONOFFFORM, and saves to rodav2.ini in the help folder
''' Definicoes.caminhoajuda.
''' </summary>
Public Class Preferencias
    ''' <summary>
    ''' Checking only sets the flag and ticks Folha1.LOGinicio. LOGONOFFFORM is shown later, at
    ''' save. Unchecking hides LOGONOFFFORM at once but leaves LOGinicio as it is.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so this If chooses the branch from the
        ' new state. Example: ticking the box takes the first branch, and a later save with
        ' logonoff = 1 makes LOGONOFFFORM visible in Button2_Click.
        If CheckBox1.Checked = True Then
            ' logonoff is saved as the first line of rodav2.ini. Only the value 1 counts as on,
            ' here and also in Preferencias_Load and Button2_Click.
            Definicoes.logonoff = 1
            Folha1.LOGinicio.Checked = True

        Else
            ' LOGONOFFFORM is hidden at once, not at save, so it disappears even if Sair e Salvar
            ' is never pressed.
            Definicoes.logonoff = 0
            LOGONOFFFORM.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Sair e Salvar. It applies the visibility flags, hides this form, copies the fields into
    ''' Definicoes, writes rodav2.ini, and restyles Folha1.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' The checkbox handlers set these flags. Applying them again here makes LOGONOFFFORM and
        ' Preview match the saved flags even if the handlers never fired.
        If Definicoes.logonoff = 1 Then
            LOGONOFFFORM.Visible = True
        Else
            LOGONOFFFORM.Visible = False
        End If

        ' Previewonoff gets the same treatment. janela_preview_sim_CheckedChanged already sets
        ' Preview.Visible, so on the usual path this repeats the same value. A Previewonoff other
        ' than 1, say 2, takes the Else branch and hides Preview.
        If Definicoes.Previewonoff = 1 Then
            Preview.Visible = True
        Else
            Preview.Visible = False
        End If

        ' Hiding does not raise FormClosing, so Le_preferencia_1 in Preferencias_FormClosing does
        ' not run on this path. If the save fails, the message box appears after the window is
        ' gone.
        Me.Visible = False

        ' The text is stored as typed and is not parsed here. The defaults use a comma separator,
        ' for example "1,167", which matches the pontodecimal = 1 key rule.
        Definicoes.Preferencia4 = TextBox1.Text
        ' TextBox2 uses the same key filter as TextBox1 through TextBox2_KeyPress, so with
        ' pontodecimal = 1 both fields hold comma-separated text. TextBox3 is copied the same way
        ' into Preferencia7.
        Definicoes.Preferencia5 = TextBox2.Text
        Definicoes.Preferencia7 = TextBox3.Text
        '-escolher a cor do texto
        If RadioButton10.Checked = True Then
            ' Preferencia8 saves the text colour as a code: 1 for MediumTurquoise from
            ' RadioButton10 and 2 for DarkBlue from RadioButton9. The two Ifs are independent, so
            ' if neither button is checked, Textocolor and Preferencia8 keep their earlier values
            ' and the old code is saved.
            Definicoes.Textocolor = Color.MediumTurquoise
            Definicoes.Preferencia8 = 1
        End If
        ' This test runs after the RadioButton10 test. If both buttons were ever checked at once,
        ' DarkBlue and code 2 would be the result.
        If RadioButton9.Checked = True Then
            Definicoes.Textocolor = Color.DarkBlue
            Definicoes.Preferencia8 = 2
        End If
        ' TextBox5 and TextBox4 are the Roda 2 addendum and dedendum. TextBox9 and TextBox8 are
        ' the division and differential constants. None of these four has a key filter, so any
        ' typed text reaches the file.
        Definicoes.Preferencia9 = TextBox5.Text
        Definicoes.Preferencia10 = TextBox4.Text
        Definicoes.Preferencia11 = TextBox9.Text
        Definicoes.Preferencia12 = TextBox8.Text

        '-salvar dados na pasta ajuda documento rodav2.ini
        Try
            ' Create a file to write to. 
            Using sw As IO.StreamWriter = IO.File.CreateText(Definicoes.caminhoajuda & "rodav2.ini")

                ' File.CreateText creates the file or replaces an existing rodav2.ini, so each
                ' save rewrites the whole file. The path is built by plain concatenation, so
                ' caminhoajuda must already end with "\". With the trailing "\" the file goes
                ' inside that folder. Without it, the name is joined onto the last folder name and
                ' the file is created in the parent folder.
                sw.WriteLine(Definicoes.logonoff)
                sw.WriteLine(Definicoes.Preferencia2)
                sw.WriteLine(Definicoes.Preferencia3)
                sw.WriteLine(Definicoes.Preferencia4)
                sw.WriteLine(Definicoes.Preferencia5)
                ' Previewonoff is the sixth line, between the two Roda 1 factors and Preferencia7,
                ' and is not next to logonoff.
                sw.WriteLine(Definicoes.Previewonoff)
                sw.WriteLine(Definicoes.Preferencia7)
                sw.WriteLine(Definicoes.Preferencia8)
                sw.WriteLine(Definicoes.Preferencia9)
                sw.WriteLine(Definicoes.Preferencia10)
                sw.WriteLine(Definicoes.Preferencia11)
                sw.WriteLine(Definicoes.Preferencia12)

                'para usar no futuro
                sw.WriteLine("0")
                ' With the line just above, eighteen "0" lines follow the twelve values, so each
                ' save produces a thirty-line file. A new setting written into one of these slots
                ' leaves every earlier line at its position.
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.WriteLine("0")
                sw.Flush()
            End Using


        Catch ex As IO.IOException
            ' Both handlers show the same message and then continue to the Folha1 restyle below.
            ' Definicoes already holds the new values, so the program keeps using them even though
            ' rodav2.ini does not hold them.
            MsgBox("Não foi possivel salvar a configuração.")
        Catch ex As UnauthorizedAccessException
            ' CreateText raises this exception when the process lacks write permission for the
            ' path. Other exception types are not caught here, so they leave Button2_Click before
            ' the Folha1 restyle.
            MsgBox("Não foi possivel salvar a configuração.")

        End Try

        '-atualizar dados de suas propriedades e salva
        Folha1.BackColor = Definicoes.fundocolor
        ' Folha1's background was set on the line above. The text-colour list that follows must
        ' match the Folha1 lists in RadioButton10_CheckedChanged and RadioButton9_CheckedChanged.
        ' A control missing from any of the three copies keeps its old colour on that path.
        Folha1.titulo.ForeColor = Definicoes.Textocolor
        Folha1.Entrada.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox1.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox2.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox3.ForeColor = Definicoes.Textocolor
        Folha1.Usinagem.ForeColor = Definicoes.Textocolor
        Folha1.Label1.ForeColor = Definicoes.Textocolor
        Folha1.Roda2sim.ForeColor = Definicoes.Textocolor
        Folha1.Label23.ForeColor = Definicoes.Textocolor
        Folha1.MNtxt.ForeColor = Definicoes.Textocolor
        Folha1.Z.ForeColor = Definicoes.Textocolor
        Folha1.Alfatxt.ForeColor = Definicoes.Textocolor
        Folha1.Betatxt.ForeColor = Definicoes.Textocolor
        Folha1.ECtxt.ForeColor = Definicoes.Textocolor
        Folha1.X.ForeColor = Definicoes.Textocolor
        Folha1.DEtxt.ForeColor = Definicoes.Textocolor
        Folha1.DPtxt.ForeColor = Definicoes.Textocolor
        Folha1.DItxt.ForeColor = Definicoes.Textocolor
        Folha1.Label15.ForeColor = Definicoes.Textocolor
        Folha1.Label6.ForeColor = Definicoes.Textocolor
        Folha1.Label7.ForeColor = Definicoes.Textocolor
        Folha1.Label17.ForeColor = Definicoes.Textocolor
        Folha1.Label2.ForeColor = Definicoes.Textocolor
        Folha1.DBtxt.ForeColor = Definicoes.Textocolor
        Folha1.RP.ForeColor = Definicoes.Textocolor
        Folha1.Label25.ForeColor = Definicoes.Textocolor
        Folha1.Label10.ForeColor = Definicoes.Textocolor
        Folha1.Label12.ForeColor = Definicoes.Textocolor
        Folha1.Label14.ForeColor = Definicoes.Textocolor
        Folha1.Label27.ForeColor = Definicoes.Textocolor
        Folha1.Label28.ForeColor = Definicoes.Textocolor
        Folha1.Label8.ForeColor = Definicoes.Textocolor
        Folha1.Label9.ForeColor = Definicoes.Textocolor
        Folha1.Label11.ForeColor = Definicoes.Textocolor
        Folha1.Label13.ForeColor = Definicoes.Textocolor
        Folha1.Label29.ForeColor = Definicoes.Textocolor
        Folha1.Label18.ForeColor = Definicoes.Textocolor
        Folha1.Label19.ForeColor = Definicoes.Textocolor
        Folha1.Label20.ForeColor = Definicoes.Textocolor
        Folha1.Label21.ForeColor = Definicoes.Textocolor
        Folha1.Label22.ForeColor = Definicoes.Textocolor
        Folha1.tex.ForeColor = Definicoes.Textocolor
        Folha1.Label5.ForeColor = Definicoes.Textocolor
        Folha1.RecobrSch.ForeColor = Definicoes.Textocolor
        Folha1.Label3.ForeColor = Definicoes.Textocolor
        Folha1.Label16.ForeColor = Definicoes.Textocolor
        Folha1.ptos_evo_CkBox1.ForeColor = Definicoes.Textocolor
        Folha1.TransNormc.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer2.ForeColor = Definicoes.Textocolor
        Folha1.analisegeo.ForeColor = Definicoes.Textocolor
        Folha1.LOGinicio.ForeColor = Definicoes.Textocolor
        Folha1.Label26.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox4.ForeColor = Definicoes.Textocolor
    End Sub

    ''' <summary>
    ''' On a real close, FormClosed follows FormClosing, so it runs after Le_preferencia_1. It does
    ''' not run when Button2_Click only hides the form.
    ''' </summary>
    Private Sub Preferencias_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    ''' <summary>
    ''' Setting Checked below raises CheckedChanged only when the value changes. The boxes start
    ''' unchecked, so a flag of 1 runs the handlers and shows Preview or ticks LOGinicio while the
    ''' form loads.
    ''' </summary>
    Private Sub Preferencias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This applies the current colours to this form's own controls. The same control list
        ' appears in RadioButton10_CheckedChanged and RadioButton9_CheckedChanged.
        Me.BackColor = Definicoes.fundocolor
        Label1.ForeColor = Definicoes.Textocolor
        GroupBox1.ForeColor = Definicoes.Textocolor
        CheckBox1.ForeColor = Definicoes.Textocolor
        CheckBox2.ForeColor = Definicoes.Textocolor
        GroupBox2.ForeColor = Definicoes.Textocolor
        RadioButton1.ForeColor = Definicoes.Textocolor
        RadioButton2.ForeColor = Definicoes.Textocolor
        RadioButton3.ForeColor = Definicoes.Textocolor
        RadioButton4.ForeColor = Definicoes.Textocolor
        RadioButton5.ForeColor = Definicoes.Textocolor
        RadioButton6.ForeColor = Definicoes.Textocolor
        RadioButton7.ForeColor = Definicoes.Textocolor
        RadioButton8.ForeColor = Definicoes.Textocolor
        RadioButton11.ForeColor = Definicoes.Textocolor
        GroupBox6.ForeColor = Definicoes.Textocolor
        RadioButton9.ForeColor = Definicoes.Textocolor
        RadioButton10.ForeColor = Definicoes.Textocolor
        GroupBox5.ForeColor = Definicoes.Textocolor
        RadioButton15.ForeColor = Definicoes.Textocolor
        RadioButton16.ForeColor = Definicoes.Textocolor
        GroupBox3.ForeColor = Definicoes.Textocolor
        Label2.ForeColor = Definicoes.Textocolor
        Label3.ForeColor = Definicoes.Textocolor
        GroupBox4.ForeColor = Definicoes.Textocolor
        Label4.ForeColor = Definicoes.Textocolor
        janela_preview_sim.ForeColor = Definicoes.Textocolor
        Label5.ForeColor = Definicoes.Textocolor
        Label6.ForeColor = Definicoes.Textocolor
        Label9.ForeColor = Definicoes.Textocolor
        Label10.ForeColor = Definicoes.Textocolor
        GroupBox7.ForeColor = Definicoes.Textocolor

        ' Any flag value other than 1, including 0, leaves the box unchecked.
        If Definicoes.logonoff = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        If Definicoes.Previewonoff = 1 Then
            janela_preview_sim.Checked = True
        Else
            ' Previewonoff behaves the same way. A value such as 2 leaves the box unchecked,
            ' raises no event, and stays 2 until the box is toggled.
            janela_preview_sim.Checked = False
        End If

        ' This call comes last, after the colours and check states have been applied from
        ' Definicoes. This handler does not read Definicoes again afterwards. The same call runs
        ' again in Preferencias_FormClosing.
        Le_preferencia.Le_preferencia_1()

    End Sub


    ''' <summary>
    ''' All nine background handlers share this body. Each reads every button instead of the sender,
    ''' so it gives the same result whether it fires for the button being checked or the one being
    ''' unchecked. If none is checked, fundocolor and Preferencia3 keep their old values.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' The If blocks are independent and run from top to bottom. If more than one button were
        ' checked, the last match would win, and RadioButton11 is tested last.
        If RadioButton1.Checked = True Then
            ' The codes saved in Preferencia3 are 1 to 8 for RadioButton1 to RadioButton8, then 11
            ' for RadioButton11. 9 and 10 are not used. Example: Gelo gives WhiteSmoke and
            ' Preferencia3 = 11. A change to any colour or code must be repeated in all nine
            ' handlers.
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        ' The background is applied to Folha1 as soon as a button is picked, before Sair e Salvar.
        ' It reaches the file only when Button2 writes Preferencia3.
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged

        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If

        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body again. Example: checking RadioButton3 makes this form and
    ''' Folha1 Black at once and sets Preferencia3 = 3. Without a save, the code in rodav2.ini keeps
    ''' its earlier value.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body. Checking RadioButton4 gives DarkSlateGray and code 4. The
    ''' handler also runs when RadioButton4 is unchecked, and then the newly checked button supplies
    ''' the colour.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Definicoes.Preferencia2 = 1
        Else
            Definicoes.Preferencia2 = 0
        End If
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' This handler has the same body. RadioButton6 gives DarkRed and code 6.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body. RadioButton5 gives DarkGreen and code 5. The handlers in
    ''' this class are not in button order, so find each one by name when changing the colour table.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body. RadioButton7 gives White and code 7, and RadioButton11 gives
    ''' the near-white WhiteSmoke.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body. RadioButton8 gives DarkViolet and code 8, the highest code
    ''' before 11.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This acts immediately rather than at save: it shows or hides Preview and keeps
    ''' Folha1.analisegeo in step with the box.
    ''' </summary>
    Private Sub janela_preview_sim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles janela_preview_sim.CheckedChanged
        If janela_preview_sim.Checked = True Then
            Definicoes.Previewonoff = 1
            Preview.Visible = True
            Folha1.analisegeo.Checked = True
        Else
            Definicoes.Previewonoff = 0
            Preview.Visible = False
            Folha1.analisegeo.Checked = False
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Filters keys typed into the Roda 1 addendum box. 46 is '.', 44 is ',' and 8 is backspace.
    ''' When pontodecimal is 1 only ',' passes as a separator; otherwise only '.' passes. Backspace
    ''' and digits always pass, and every other key is dropped. Example: with pontodecimal = 1,
    ''' typing "1.5" gives "15".
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Case table for pontodecimal = 1. A '.' passes the first test because the flag is 1,
        ' skips the second, and is dropped by the digit test. A ',' leaves at the second test and
        ' is kept. Backspace also leaves at the second test and is kept.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then '
            If Definicoes.pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        ' For any pontodecimal other than 1 the cases are mirrored. A '.' and backspace leave at
        ' the first test and are kept. A ',' reaches the digit test and is dropped, so typing
        ' "1,5" gives "15".
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then '
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        ' Char.IsDigit also accepts non-ASCII Unicode digits. Pasted text never raises KeyPress,
        ' so it is not filtered, and a second separator is not refused.
        If Not Char.IsDigit(e.KeyChar) Then
            ' Setting Handled stops the TextBox from inserting the character. Returning earlier
            ' without setting it lets the normal insertion happen.
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Same key rule as TextBox1_KeyPress. The two handlers must stay identical so both Roda 1
    ''' factors accept the same separator.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress


        ' pontodecimal is read on every key press, so a change to it applies from the next key
        ' without reopening the form.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 8 Then '
            If Definicoes.pontodecimal <> 1 Then
                Exit Sub
            End If
        End If

        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = 8 Then '
            If Definicoes.pontodecimal = 1 Then
                Exit Sub
            End If
        End If

        ' Digits reach this line for either separator setting and are kept.
        If Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' This runs for both check and uncheck. On uncheck Textocolor is unchanged, so the repaint
    ''' below only reapplies the same colour. Preferencia8 is not set here; Button2 sets it.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        ' Example: checking RadioButton10 while RadioButton9 is checked fires RadioButton9's
        ' handler on its uncheck and this one on the check. RadioButton9's handler does not change
        ' Textocolor when its button is unchecked. So whichever order they run in, the colour ends
        ' as MediumTurquoise on both forms once this handler has run.
        If RadioButton10.Checked = True Then
            Definicoes.Textocolor = Color.MediumTurquoise
        End If

        Label1.ForeColor = Definicoes.Textocolor
        GroupBox1.ForeColor = Definicoes.Textocolor
        CheckBox1.ForeColor = Definicoes.Textocolor
        CheckBox2.ForeColor = Definicoes.Textocolor
        GroupBox2.ForeColor = Definicoes.Textocolor
        RadioButton1.ForeColor = Definicoes.Textocolor
        RadioButton2.ForeColor = Definicoes.Textocolor
        RadioButton3.ForeColor = Definicoes.Textocolor
        RadioButton4.ForeColor = Definicoes.Textocolor
        RadioButton5.ForeColor = Definicoes.Textocolor
        RadioButton6.ForeColor = Definicoes.Textocolor
        RadioButton7.ForeColor = Definicoes.Textocolor
        RadioButton8.ForeColor = Definicoes.Textocolor
        RadioButton11.ForeColor = Definicoes.Textocolor
        GroupBox6.ForeColor = Definicoes.Textocolor
        RadioButton9.ForeColor = Definicoes.Textocolor
        RadioButton10.ForeColor = Definicoes.Textocolor
        GroupBox5.ForeColor = Definicoes.Textocolor
        RadioButton15.ForeColor = Definicoes.Textocolor
        RadioButton16.ForeColor = Definicoes.Textocolor
        GroupBox3.ForeColor = Definicoes.Textocolor
        Label2.ForeColor = Definicoes.Textocolor
        Label3.ForeColor = Definicoes.Textocolor
        GroupBox4.ForeColor = Definicoes.Textocolor
        Label4.ForeColor = Definicoes.Textocolor
        janela_preview_sim.ForeColor = Definicoes.Textocolor
        Label5.ForeColor = Definicoes.Textocolor
        Label6.ForeColor = Definicoes.Textocolor
        Label9.ForeColor = Definicoes.Textocolor
        Label10.ForeColor = Definicoes.Textocolor
        GroupBox7.ForeColor = Definicoes.Textocolor

        ' The Folha1 list below leaves out Folha1.BackColor, because only the background handlers
        ' and Button2_Click set it. Keep this list the same as the one in Button2_Click and
        ' RadioButton9_CheckedChanged.
        Folha1.titulo.ForeColor = Definicoes.Textocolor
        Folha1.Entrada.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox1.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox2.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox3.ForeColor = Definicoes.Textocolor
        Folha1.Usinagem.ForeColor = Definicoes.Textocolor
        Folha1.Label1.ForeColor = Definicoes.Textocolor
        Folha1.Roda2sim.ForeColor = Definicoes.Textocolor
        Folha1.Label23.ForeColor = Definicoes.Textocolor
        Folha1.MNtxt.ForeColor = Definicoes.Textocolor
        Folha1.Z.ForeColor = Definicoes.Textocolor
        Folha1.Alfatxt.ForeColor = Definicoes.Textocolor
        Folha1.Betatxt.ForeColor = Definicoes.Textocolor
        Folha1.ECtxt.ForeColor = Definicoes.Textocolor
        Folha1.X.ForeColor = Definicoes.Textocolor
        Folha1.DEtxt.ForeColor = Definicoes.Textocolor
        Folha1.DPtxt.ForeColor = Definicoes.Textocolor
        Folha1.DItxt.ForeColor = Definicoes.Textocolor
        Folha1.Label15.ForeColor = Definicoes.Textocolor
        Folha1.Label6.ForeColor = Definicoes.Textocolor
        Folha1.Label7.ForeColor = Definicoes.Textocolor
        Folha1.Label17.ForeColor = Definicoes.Textocolor
        Folha1.Label2.ForeColor = Definicoes.Textocolor
        Folha1.DBtxt.ForeColor = Definicoes.Textocolor
        Folha1.RP.ForeColor = Definicoes.Textocolor
        Folha1.Label25.ForeColor = Definicoes.Textocolor
        Folha1.Label10.ForeColor = Definicoes.Textocolor
        Folha1.Label12.ForeColor = Definicoes.Textocolor
        Folha1.Label14.ForeColor = Definicoes.Textocolor
        Folha1.Label27.ForeColor = Definicoes.Textocolor
        Folha1.Label28.ForeColor = Definicoes.Textocolor
        Folha1.Label8.ForeColor = Definicoes.Textocolor
        Folha1.Label9.ForeColor = Definicoes.Textocolor
        Folha1.Label11.ForeColor = Definicoes.Textocolor
        Folha1.Label13.ForeColor = Definicoes.Textocolor
        Folha1.Label29.ForeColor = Definicoes.Textocolor
        Folha1.Label18.ForeColor = Definicoes.Textocolor
        Folha1.Label19.ForeColor = Definicoes.Textocolor
        Folha1.Label20.ForeColor = Definicoes.Textocolor
        Folha1.Label21.ForeColor = Definicoes.Textocolor
        Folha1.Label22.ForeColor = Definicoes.Textocolor
        Folha1.tex.ForeColor = Definicoes.Textocolor
        Folha1.Label5.ForeColor = Definicoes.Textocolor
        Folha1.RecobrSch.ForeColor = Definicoes.Textocolor
        Folha1.Label3.ForeColor = Definicoes.Textocolor
        Folha1.Label16.ForeColor = Definicoes.Textocolor
        Folha1.ptos_evo_CkBox1.ForeColor = Definicoes.Textocolor
        Folha1.TransNormc.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer2.ForeColor = Definicoes.Textocolor
        Folha1.analisegeo.ForeColor = Definicoes.Textocolor
        Folha1.LOGinicio.ForeColor = Definicoes.Textocolor
        Folha1.Label26.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox4.ForeColor = Definicoes.Textocolor
    End Sub

    ''' <summary>
    ''' This handler has the same body as the other background handlers. For all nine buttons the
    ''' saved code equals the number in the button's name, 11 included.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        If RadioButton1.Checked = True Then
            Definicoes.fundocolor = Color.FromArgb(255, 64, 64, 64)
            Definicoes.Preferencia3 = 1
        End If
        If RadioButton2.Checked = True Then
            Definicoes.fundocolor = Color.MidnightBlue
            Definicoes.Preferencia3 = 2
        End If
        If RadioButton3.Checked = True Then
            Definicoes.fundocolor = Color.Black
            Definicoes.Preferencia3 = 3
        End If
        If RadioButton4.Checked = True Then
            Definicoes.fundocolor = Color.DarkSlateGray
            Definicoes.Preferencia3 = 4
        End If
        If RadioButton5.Checked = True Then
            Definicoes.fundocolor = Color.DarkGreen
            Definicoes.Preferencia3 = 5
        End If
        If RadioButton6.Checked = True Then
            Definicoes.fundocolor = Color.DarkRed
            Definicoes.Preferencia3 = 6
        End If
        If RadioButton7.Checked = True Then
            Definicoes.fundocolor = Color.White
            Definicoes.Preferencia3 = 7
        End If
        If RadioButton8.Checked = True Then
            Definicoes.fundocolor = Color.DarkViolet
            Definicoes.Preferencia3 = 8
        End If
        If RadioButton11.Checked = True Then
            Definicoes.fundocolor = Color.WhiteSmoke
            Definicoes.Preferencia3 = 11
        End If
        Me.BackColor = Definicoes.fundocolor
        Folha1.BackColor = Definicoes.fundocolor
    End Sub

    ''' <summary>
    ''' This is the DarkBlue counterpart of RadioButton10_CheckedChanged, with the same two control
    ''' lists. RadioButton9 is checked by default in the designer.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        ' If RadioButton9 is being unchecked, Textocolor stays as it is and both lists below are
        ' repainted with the current colour.
        If RadioButton9.Checked = True Then
            Definicoes.Textocolor = Color.DarkBlue
        End If

        Label1.ForeColor = Definicoes.Textocolor
        GroupBox1.ForeColor = Definicoes.Textocolor
        CheckBox1.ForeColor = Definicoes.Textocolor
        CheckBox2.ForeColor = Definicoes.Textocolor
        GroupBox2.ForeColor = Definicoes.Textocolor
        RadioButton1.ForeColor = Definicoes.Textocolor
        RadioButton2.ForeColor = Definicoes.Textocolor
        RadioButton3.ForeColor = Definicoes.Textocolor
        RadioButton4.ForeColor = Definicoes.Textocolor
        RadioButton5.ForeColor = Definicoes.Textocolor
        RadioButton6.ForeColor = Definicoes.Textocolor
        RadioButton7.ForeColor = Definicoes.Textocolor
        RadioButton8.ForeColor = Definicoes.Textocolor
        RadioButton11.ForeColor = Definicoes.Textocolor
        GroupBox6.ForeColor = Definicoes.Textocolor
        RadioButton9.ForeColor = Definicoes.Textocolor
        RadioButton10.ForeColor = Definicoes.Textocolor
        GroupBox5.ForeColor = Definicoes.Textocolor
        RadioButton15.ForeColor = Definicoes.Textocolor
        RadioButton16.ForeColor = Definicoes.Textocolor
        GroupBox3.ForeColor = Definicoes.Textocolor
        Label2.ForeColor = Definicoes.Textocolor
        Label3.ForeColor = Definicoes.Textocolor
        GroupBox4.ForeColor = Definicoes.Textocolor
        Label4.ForeColor = Definicoes.Textocolor
        janela_preview_sim.ForeColor = Definicoes.Textocolor
        Label5.ForeColor = Definicoes.Textocolor
        Label6.ForeColor = Definicoes.Textocolor
        Label9.ForeColor = Definicoes.Textocolor
        Label10.ForeColor = Definicoes.Textocolor
        GroupBox7.ForeColor = Definicoes.Textocolor

        ' This Folha1 list must match the copies in Button2_Click and
        ' RadioButton10_CheckedChanged, control for control.
        Folha1.titulo.ForeColor = Definicoes.Textocolor
        Folha1.Entrada.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox1.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox2.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox3.ForeColor = Definicoes.Textocolor
        Folha1.Usinagem.ForeColor = Definicoes.Textocolor
        Folha1.Label1.ForeColor = Definicoes.Textocolor
        Folha1.Roda2sim.ForeColor = Definicoes.Textocolor
        Folha1.Label23.ForeColor = Definicoes.Textocolor
        Folha1.MNtxt.ForeColor = Definicoes.Textocolor
        Folha1.Z.ForeColor = Definicoes.Textocolor
        Folha1.Alfatxt.ForeColor = Definicoes.Textocolor
        Folha1.Betatxt.ForeColor = Definicoes.Textocolor
        Folha1.ECtxt.ForeColor = Definicoes.Textocolor
        Folha1.X.ForeColor = Definicoes.Textocolor
        Folha1.DEtxt.ForeColor = Definicoes.Textocolor
        Folha1.DPtxt.ForeColor = Definicoes.Textocolor
        Folha1.DItxt.ForeColor = Definicoes.Textocolor
        Folha1.Label15.ForeColor = Definicoes.Textocolor
        Folha1.Label6.ForeColor = Definicoes.Textocolor
        Folha1.Label7.ForeColor = Definicoes.Textocolor
        Folha1.Label17.ForeColor = Definicoes.Textocolor
        Folha1.Label2.ForeColor = Definicoes.Textocolor
        Folha1.DBtxt.ForeColor = Definicoes.Textocolor
        Folha1.RP.ForeColor = Definicoes.Textocolor
        Folha1.Label25.ForeColor = Definicoes.Textocolor
        Folha1.Label10.ForeColor = Definicoes.Textocolor
        Folha1.Label12.ForeColor = Definicoes.Textocolor
        Folha1.Label14.ForeColor = Definicoes.Textocolor
        Folha1.Label27.ForeColor = Definicoes.Textocolor
        Folha1.Label28.ForeColor = Definicoes.Textocolor
        Folha1.Label8.ForeColor = Definicoes.Textocolor
        Folha1.Label9.ForeColor = Definicoes.Textocolor
        Folha1.Label11.ForeColor = Definicoes.Textocolor
        Folha1.Label13.ForeColor = Definicoes.Textocolor
        Folha1.Label29.ForeColor = Definicoes.Textocolor
        Folha1.Label18.ForeColor = Definicoes.Textocolor
        Folha1.Label19.ForeColor = Definicoes.Textocolor
        Folha1.Label20.ForeColor = Definicoes.Textocolor
        Folha1.Label21.ForeColor = Definicoes.Textocolor
        Folha1.Label22.ForeColor = Definicoes.Textocolor
        Folha1.tex.ForeColor = Definicoes.Textocolor
        Folha1.Label5.ForeColor = Definicoes.Textocolor
        Folha1.RecobrSch.ForeColor = Definicoes.Textocolor
        Folha1.Label3.ForeColor = Definicoes.Textocolor
        Folha1.Label16.ForeColor = Definicoes.Textocolor
        Folha1.ptos_evo_CkBox1.ForeColor = Definicoes.Textocolor
        Folha1.TransNormc.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer.ForeColor = Definicoes.Textocolor
        Folha1.PerfGer2.ForeColor = Definicoes.Textocolor
        Folha1.analisegeo.ForeColor = Definicoes.Textocolor
        Folha1.LOGinicio.ForeColor = Definicoes.Textocolor
        Folha1.Label26.ForeColor = Definicoes.Textocolor
        Folha1.GroupBox4.ForeColor = Definicoes.Textocolor

    End Sub

    ''' <summary>
    ''' This runs only when the form actually closes, for example from the title bar. Sair e Salvar
    ''' hides the form instead and skips this.
    ''' </summary>
    Private Sub Preferencias_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' This call also ends Preferencias_Load, so it runs once when the form loads and again
        ' when it really closes.
        Le_preferencia.Le_preferencia_1()

    End Sub

    Private Sub Preferencias_HandleCreated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated

    End Sub

    ''' <summary>
    ''' Button2_Click's Me.Visible = False raises VisibleChanged, but this handler has no body, so
    ''' hiding the form triggers no further work.
    ''' </summary>
    Private Sub Preferencias_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

    End Sub
End Class
