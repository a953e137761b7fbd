''' <summary>
''' Reads up to 30 preference lines and applies them to the Preferencias form, the LOGONOFFFORM and
''' Preview windows and the shared colors fundocolor and Textocolor. The read sits in a Try whose
''' Catch is empty, so a missing or unreadable file is ignored and the code below runs with whatever
''' Preferencia values already existed; if reading stops partway, the values read so far are kept.
''' Zero values for the numeric settings are replaced by defaults before they are copied into the
''' text boxes.
''' </summary>
Module Le_preferencia
''' <summary>
''' Loads up to 30 lines from rodav2.ini in caminhoajuda and applies them to the Preferencias
''' form and the display colors.
''' </summary>
Sub Le_preferencia_1()


        Try
            Using Minhaleitura As System.IO.StreamReader = System.IO.File.OpenText(caminhoajuda & "rodav2.ini")
                Preferencia1 = Minhaleitura.ReadLine
                Preferencia2 = Minhaleitura.ReadLine
                Preferencia3 = Minhaleitura.ReadLine
                Preferencia4 = Minhaleitura.ReadLine
                Preferencia5 = Minhaleitura.ReadLine
                Preferencia6 = Minhaleitura.ReadLine
                Preferencia7 = Minhaleitura.ReadLine
                Preferencia8 = Minhaleitura.ReadLine
                Preferencia9 = Minhaleitura.ReadLine
                Preferencia10 = Minhaleitura.ReadLine
                Preferencia11 = Minhaleitura.ReadLine
                Preferencia12 = Minhaleitura.ReadLine
                ' Preferencia13 through Preferencia30 are read here but not applied anywhere in
                ' this method.
                Preferencia13 = Minhaleitura.ReadLine
                Preferencia14 = Minhaleitura.ReadLine
                Preferencia15 = Minhaleitura.ReadLine
                Preferencia16 = Minhaleitura.ReadLine
                Preferencia17 = Minhaleitura.ReadLine
                Preferencia18 = Minhaleitura.ReadLine
                Preferencia19 = Minhaleitura.ReadLine
                Preferencia20 = Minhaleitura.ReadLine
                Preferencia21 = Minhaleitura.ReadLine
                Preferencia22 = Minhaleitura.ReadLine
                Preferencia23 = Minhaleitura.ReadLine
                Preferencia24 = Minhaleitura.ReadLine
                Preferencia25 = Minhaleitura.ReadLine
                Preferencia26 = Minhaleitura.ReadLine
                Preferencia27 = Minhaleitura.ReadLine
                Preferencia28 = Minhaleitura.ReadLine
                Preferencia29 = Minhaleitura.ReadLine
                Preferencia30 = Minhaleitura.ReadLine
            End Using
        Catch ex As Exception

        End Try

        ' Numeric comparison: any value other than 1, including 0, sets logonoff to 0 and hides
        ' LOGONOFFFORM.
        If Preferencia1 = 1 Then
            logonoff = 1
            Preferencias.CheckBox1.Checked = True
            LOGONOFFFORM.Visible = True

        Else
            logonoff = 0
            Preferencias.CheckBox1.Checked = False
            LOGONOFFFORM.Visible = False
        End If

        If Preferencia2 = 1 Then
            Preferencias.CheckBox2.Checked = True
        Else
            Preferencias.CheckBox2.Checked = False
        End If

        ' Background values are 1 to 8 and 11, each checking its own radio button and setting
        ' fundocolor; any other value, such as 9 or 10, checks nothing and leaves fundocolor as it
        ' was. For example, 2 gives MidnightBlue.
        If Preferencia3 = 1 Then
            Preferencias.RadioButton1.Checked = True
            fundocolor = Color.FromArgb(255, 64, 64, 64)
        End If

        If Preferencia3 = 2 Then
            Preferencias.RadioButton2.Checked = True
            fundocolor = Color.MidnightBlue
        End If

        If Preferencia3 = 3 Then
            Preferencias.RadioButton3.Checked = True
            fundocolor = Color.Black
        End If

        If Preferencia3 = 4 Then
            Preferencias.RadioButton4.Checked = True
            fundocolor = Color.DarkSlateGray
        End If

        If Preferencia3 = 5 Then
            Preferencias.RadioButton5.Checked = True
            fundocolor = Color.DarkGreen
        End If

        If Preferencia3 = 6 Then
            Preferencias.RadioButton6.Checked = True
            fundocolor = Color.DarkRed
        End If
        If Preferencia3 = 7 Then
            Preferencias.RadioButton7.Checked = True
            fundocolor = Color.White
        End If

        If Preferencia3 = 8 Then
            Preferencias.RadioButton8.Checked = True
            fundocolor = Color.DarkViolet
        End If
        If Preferencia3 = 11 Then
            Preferencias.RadioButton11.Checked = True
            fundocolor = Color.WhiteSmoke
        End If


        ' Defaults are filled in here, before the values are copied into the text boxes below, so
        ' a stored 0 shows the default text instead.
        If Preferencia4 = 0 Then
            Preferencia4 = "1"
        End If

        If Preferencia5 = 0 Then
            ' pontodecimal = 1 makes the default use a comma as its decimal separator, so the
            ' value 1.167 is written as "1,167"; otherwise it is written as "1.167".
            If pontodecimal = 1 Then
                Preferencia5 = "1,167"
            Else
                Preferencia5 = "1.167"
            End If

        End If


        If Preferencia7 = 0 Then
            If pontodecimal = 1 Then
                Preferencia7 = "3,837"
            Else
                Preferencia7 = "3.837"
            End If

        End If

        Preferencias.TextBox1.Text = Preferencia4
        Preferencias.TextBox2.Text = Preferencia5
        ' There is no Else: a value other than 1 leaves Previewonoff, the check box and the
        ' Preview window as they were.
        If Preferencia6 = 1 Then
            Previewonoff = 1
            Preferencias.janela_preview_sim.Checked = True
            Preview.Visible = True
        End If
        Preferencias.TextBox3.Text = Preferencia7

        ' 1 selects MediumTurquoise text and 2 selects DarkBlue, each unchecking the other button;
        ' any other value leaves Textocolor and both buttons unchanged.
        If Preferencia8 = 1 Then
            Preferencias.RadioButton10.Checked = True
            Textocolor = Color.MediumTurquoise
            Preferencias.RadioButton9.Checked = False
        End If

        If Preferencia8 = 2 Then
            Preferencias.RadioButton9.Checked = True
            Textocolor = Color.DarkBlue
            Preferencias.RadioButton10.Checked = False
        End If

        ' Both branches give the same text here, as they also do for Preferencia11 and
        ' Preferencia12, because these defaults are whole numbers and need no decimal separator.
        If Preferencia9 = 0 Then

            If pontodecimal = 1 Then
                Preferencia9 = "1"
            Else
                Preferencia9 = "1"

            End If
        End If

        If Preferencia10 = 0 Then
            If pontodecimal = 1 Then
                Preferencia10 = "1,167"
            Else
                Preferencia10 = "1.167"
            End If

        End If

        If Preferencia11 = 0 Then
            If pontodecimal = 1 Then
                Preferencia11 = "12"
            Else
                Preferencia11 = "12"
            End If

        End If

        If Preferencia12 = 0 Then
            If pontodecimal = 1 Then
                Preferencia12 = "4"
            Else
                Preferencia12 = "4"
            End If

        End If

        ' The box numbers do not follow the preference order: Preferencia9 goes to TextBox5,
        ' Preferencia10 to TextBox4, Preferencia11 to TextBox9 and Preferencia12 to TextBox8.
        Preferencias.TextBox5.Text = Preferencia9
        Preferencias.TextBox4.Text = Preferencia10
        Preferencias.TextBox9.Text = Preferencia11
        Preferencias.TextBox8.Text = Preferencia12
    End Sub

End Module
