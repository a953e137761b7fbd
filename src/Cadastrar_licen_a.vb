Imports System
Imports System.IO
''' <summary>
''' Lets the user view and enter the main serial and license and a second module's serial and
''' license, checks each license against a value derived from its serial, and stores them in a
''' hidden text file under the common application data folder. The state is shared through
''' Definicoes. Load copies its serial and license fields into the text boxes and re-derives the
''' version limit and expiry date. Button1 validates and saves the main pair, and Button2 validates
''' the module pair and saves it together with the main pair. The substitution scheme is repeated in
''' all three handlers, so a change to it must be made in each one.
''' </summary>
Public Class Cadastrar_licença

    Private Sub Cadastrar_licença_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = Definicoes.fundocolor
        Label1.ForeColor = Definicoes.Textocolor
        Label2.ForeColor = Definicoes.Textocolor
        Label3.ForeColor = Definicoes.Textocolor
        Label4.ForeColor = Definicoes.Textocolor
        Label5.ForeColor = Definicoes.Textocolor
        Label6.ForeColor = Definicoes.Textocolor
        Label11.ForeColor = Definicoes.Textocolor
        Label12.ForeColor = Definicoes.Textocolor
        Label13.ForeColor = Definicoes.Textocolor
        Label14.ForeColor = Definicoes.Textocolor
        Label15.ForeColor = Definicoes.Textocolor

        GroupBox1.ForeColor = Definicoes.Textocolor
        GroupBox2.ForeColor = Definicoes.Textocolor
        GroupBox3.ForeColor = Definicoes.Textocolor

        ' The boxes are filled from Definicoes first and then read back below, so the checks that
        ' follow run on whatever values were last stored there.
        TextBox1.Text = Definicoes.serial
        TextBox2.Text = Definicoes.licençadigitada

        TextBox3.Text = Definicoes.serial_invo
        TextBox4.Text = Definicoes.licençadigitada_invo

        Dim RodaPatheXcel As String = System.IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        Dim RodaPatheinfo As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim RodaPatheXcel_HELP As String = (RodaPatheXcel + "\Roda" + "\ajuda")
        Dim RodaPatheinfo_SYS As String = (RodaPatheinfo + "\Roda")

        'get verificação de licença
        '------------------------------------------------------------
        'pega serial e licença digitados
        Definicoes.licençadigitada = TextBox2.Text
        'Licença(verificação)
        Definicoes.serial = TextBox1.Text
        ' Upper-casing must come before the substitution, because each Replace matches only
        ' capital letters and lower-case input would pass through unchanged.
        Definicoes.serial = Definicoes.serial.ToUpper
        Definicoes.licença = Definicoes.serial


        ' Each Replace works on the output of the one before it, so a later step can rewrite
        ' characters brought in by an earlier one; the order of these lines is part of the scheme,
        ' and reordering them changes every derived license.
        Definicoes.licença = Replace(Definicoes.licença, "A", "13")
        Definicoes.licença = Replace(Definicoes.licença, "B", "FD")
        Definicoes.licença = Replace(Definicoes.licença, "C", "DF")
        Definicoes.licença = Replace(Definicoes.licença, "D", "XW")
        Definicoes.licença = Replace(Definicoes.licença, "E", "02")
        Definicoes.licença = Replace(Definicoes.licença, "F", "23")
        Definicoes.licença = Replace(Definicoes.licença, "G", "SH")
        Definicoes.licença = Replace(Definicoes.licença, "H", "34")
        Definicoes.licença = Replace(Definicoes.licença, "I", "HY")
        Definicoes.licença = Replace(Definicoes.licença, "J", "KL")
        Definicoes.licença = Replace(Definicoes.licença, "K", "R7")
        Definicoes.licença = Replace(Definicoes.licença, "L", "8K")
        Definicoes.licença = Replace(Definicoes.licença, "M", "ML")
        Definicoes.licença = Replace(Definicoes.licença, "N", "BZ")
        Definicoes.licença = Replace(Definicoes.licença, "O", "C8")
        Definicoes.licença = Replace(Definicoes.licença, "P", "95")
        Definicoes.licença = Replace(Definicoes.licença, "Q", "VX")
        Definicoes.licença = Replace(Definicoes.licença, "R", "TV")
        Definicoes.licença = Replace(Definicoes.licença, "S", "AZ")
        Definicoes.licença = Replace(Definicoes.licença, "T", "EJ")
        Definicoes.licença = Replace(Definicoes.licença, "U", "Q7")
        Definicoes.licença = Replace(Definicoes.licença, "V", "H4")
        Definicoes.licença = Replace(Definicoes.licença, "W", "1W")
        Definicoes.licença = Replace(Definicoes.licença, "X", "9I")
        Definicoes.licença = Replace(Definicoes.licença, "Y", "SZ")
        Definicoes.licença = Replace(Definicoes.licença, "Z", "P6")

        ' Only the first 12 characters of the derived text are kept, to match the 12-character
        ' prefix taken from the typed license on the next line.
        Definicoes.licença = Mid(Definicoes.licença, 1, 12)

        ' In Load this prefix is computed but never compared; only Button1 acts on whether it
        ' matches.
        Dim teste_licença_digit As String = Mid(Definicoes.licençadigitada, 1, 12)

        'testa para a versão demo
        If Definicoes.serial = "DEMO" Then
            ' A demo serial skips the version and expiry parsing, so those labels keep the text
            ' set in the designer.
            Exit Sub
        Else

            ' Characters 13–15 of the typed license hold the version limit times three, e.g. "030"
            ' / 3 = 10. The string is converted to a number implicitly, so a short or non-numeric
            ' segment raises a conversion error. Storing the Double in an Integer rounds it, so
            ' "031" also gives 10.
            Dim pliche12_15 As String = Mid(Definicoes.licençadigitada, 13, 3)
            Dim versaomax As Integer = pliche12_15 / 3
            Definicoes.versaomax = CStr(versaomax)
            VersaoMaxc.Text = Definicoes.versaomax
            ' Stores the running assembly's version text from its 7th character onward, for
            ' comparison with the limit in Button1.
            Definicoes.versaoCOMP = Mid(My.Application.Info.Version.ToString, 7)

            Dim pliche15_18 As String = Mid(Definicoes.licençadigitada, 16, 3)
            ' Characters 16–18 encode the day as 200 minus the value, e.g. "185" gives 15.
            Dim datemp1 As Integer = (200 - pliche15_18)

            Dim pliche19_22 As String = Mid(Definicoes.licençadigitada, 19, 4)
            ' Characters 19–22 encode the year as (value + 13) / 2, e.g. "4037" gives 2025. An odd
            ' sum ends in .5 and is rounded to even when stored in the Integer.
            Dim dateano_1 As Integer = ((pliche19_22 + 13) / 2)

            ' Characters 23–25 encode the month as 300 minus the value, e.g. "294" gives 6.
            Dim pliche23_26 As String = Mid(Definicoes.licençadigitada, 23, 3)
            Dim datemes_1 As Integer = 300 - pliche23_26

            ' A computed year of 1111 marks a license with no expiry; in that case no date is
            ' built or parsed.
            If dateano_1 = 1111 Then
                Datalimitec.Text = "Não expira."
            Else
                ' The text is built as day/month/year with no zero padding, and CDate parses it in
                ' the date order of the current culture.
                Datalimitec.Text = datemp1 & "/" & datemes_1 & "/" & dateano_1

                Definicoes.datalimite = CDate(Datalimitec.Text)
                Dim DatadeHj As Date = CDate(Now.ToShortDateString)
                ' Now minus the limit date is negative while the license is still valid, so
                ' negating its whole Days gives the days remaining. Days truncates toward zero, so
                ' a limit that passed only hours ago still yields 0 and is reported as 0 days
                ' remaining, not as expired.
                Dim diatimespan As TimeSpan = Now.Subtract(Definicoes.datalimite)
                Dim diaslicencia As Integer = diatimespan.Days * (-1)
                If diaslicencia < 0 Then
                    MsgBox("Licença expirada.")
                Else
                    MsgBox("Dias restantes da Licença = " & diaslicencia)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Repeats the Load derivation, then saves the main serial and license only if the serial is
    ''' DEMO or the typed 12-character prefix matches the derived one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim RodaPatheXcel As String = System.IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        Dim RodaPatheinfo As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim RodaPatheXcel_HELP As String = (RodaPatheXcel + "\Roda" + "\ajuda")
        ' This is the folder holding the rdsys.dll text file, which both save handlers rewrite.
        Dim RodaPatheinfo_SYS As String = (RodaPatheinfo + "\Roda")


        'get verificação de licença
        '------------------------------------------------------------
        'pega serial e licença digitados
        Definicoes.licençadigitada = TextBox2.Text
        'Licença(verificação)
        Definicoes.serial = TextBox1.Text
        Definicoes.serial = Definicoes.serial.ToUpper
        Definicoes.licença = Definicoes.serial


        Definicoes.licença = Replace(Definicoes.licença, "A", "13")
        Definicoes.licença = Replace(Definicoes.licença, "B", "FD")
        Definicoes.licença = Replace(Definicoes.licença, "C", "DF")
        Definicoes.licença = Replace(Definicoes.licença, "D", "XW")
        Definicoes.licença = Replace(Definicoes.licença, "E", "02")
        Definicoes.licença = Replace(Definicoes.licença, "F", "23")
        Definicoes.licença = Replace(Definicoes.licença, "G", "SH")
        Definicoes.licença = Replace(Definicoes.licença, "H", "34")
        Definicoes.licença = Replace(Definicoes.licença, "I", "HY")
        Definicoes.licença = Replace(Definicoes.licença, "J", "KL")
        Definicoes.licença = Replace(Definicoes.licença, "K", "R7")
        Definicoes.licença = Replace(Definicoes.licença, "L", "8K")
        Definicoes.licença = Replace(Definicoes.licença, "M", "ML")
        Definicoes.licença = Replace(Definicoes.licença, "N", "BZ")
        Definicoes.licença = Replace(Definicoes.licença, "O", "C8")
        Definicoes.licença = Replace(Definicoes.licença, "P", "95")
        Definicoes.licença = Replace(Definicoes.licença, "Q", "VX")
        Definicoes.licença = Replace(Definicoes.licença, "R", "TV")
        Definicoes.licença = Replace(Definicoes.licença, "S", "AZ")
        Definicoes.licença = Replace(Definicoes.licença, "T", "EJ")
        Definicoes.licença = Replace(Definicoes.licença, "U", "Q7")
        Definicoes.licença = Replace(Definicoes.licença, "V", "H4")
        Definicoes.licença = Replace(Definicoes.licença, "W", "1W")
        Definicoes.licença = Replace(Definicoes.licença, "X", "9I")
        Definicoes.licença = Replace(Definicoes.licença, "Y", "SZ")
        Definicoes.licença = Replace(Definicoes.licença, "Z", "P6")

        Definicoes.licença = Mid(Definicoes.licença, 1, 12)

        Dim teste_licença_digit As String = Mid(Definicoes.licençadigitada, 1, 12)

        'testa para a versão demo
        If Definicoes.serial = "DEMO" Then
        Else

            Dim pliche12_15 As String = Mid(Definicoes.licençadigitada, 13, 3)
            Dim versaomax As Integer = pliche12_15 / 3
            Definicoes.versaomax = CStr(versaomax)
            VersaoMaxc.Text = Definicoes.versaomax
            Definicoes.versaoCOMP = Mid(My.Application.Info.Version.ToString, 7)
            'ESTE BLOCO E PARA QUANDO UMA VERSAO ANTIGA FOR LICENCIADA
            'COM A NOVA LICENCIA
            If Definicoes.versaoCOMP > Definicoes.versaomax Then
                ' The warning only informs the user; the save below still goes ahead if the
                ' 12-character prefix matches.
                MsgBox("Esta licença é para uma versão anterior deste software. Favor introduzir uma licença válida.")
            End If

            Dim pliche15_18 As String = Mid(Definicoes.licençadigitada, 16, 3)
            Dim datemp1 As Integer = (200 - pliche15_18)

            Dim pliche19_22 As String = Mid(Definicoes.licençadigitada, 19, 4)
            Dim dateano_1 As Integer = ((pliche19_22 + 13) / 2)

            Dim pliche23_26 As String = Mid(Definicoes.licençadigitada, 23, 3)
            Dim datemes_1 As Integer = 300 - pliche23_26

            If dateano_1 = 1111 Then
                Datalimitec.Text = "Não expira."
            Else
                Datalimitec.Text = datemp1 & "/" & datemes_1 & "/" & dateano_1

                Definicoes.datalimite = CDate(Datalimitec.Text)
                Dim DatadeHj As Date = CDate(Now.ToShortDateString)
                Dim diatimespan As TimeSpan = Now.Subtract(Definicoes.datalimite)
                Dim diaslicencia As Integer = diatimespan.Days * (-1)
                If diaslicencia < 0 Then
                    MsgBox("Licença expirada.")
                Else
                    MsgBox("Dias restantes da Licença = " & diaslicencia)
                End If
            End If

        End If

        ' DEMO is tested after upper-casing, so "demo" in any letter case selects this branch, and
        ' no license comparison is made.
        If Definicoes.serial = "DEMO" Then
            MsgBox("Software rodando em versão demo.")

            ' The old file is removed before it is recreated, because it was left Hidden and
            ' creating a file over a hidden one is refused; File.Delete does not fail when the
            ' file is absent.
            System.IO.File.Delete(RodaPatheinfo_SYS & "\" & "rdsys.dll")

            Using sr As StreamWriter = System.IO.File.CreateText(RodaPatheinfo_SYS & "\" & "rdsys.dll")
                sr.WriteLine(TextBox1.Text)
                sr.WriteLine(TextBox2.Text)
                sr.WriteLine(Definicoes.cliente)
                sr.Flush()
            End Using

            System.IO.File.SetAttributes(RodaPatheinfo_SYS & "\" & "rdsys.dll", IO.FileAttributes.Hidden)
            MsgBox("O software irá iniciar usando o modo de demonstração.")
            Folha1.demotxt.Visible = True
        Else

            ' Only the first 12 characters are compared; the version and date fields after them
            ' are not checked against the serial.
            If teste_licença_digit <> Definicoes.licença Then
                MsgBox("A licença digitada não é válida ou está faltando. Favor introduzir uma licença válida. A licença inválida não será gravada.")
            Else
                ' The attribute is reset to Normal before the delete. SetAttributes throws if the
                ' file does not exist, so this branch depends on the file having been created by
                ' an earlier save.
                System.IO.File.SetAttributes(RodaPatheinfo_SYS & "\" & "rdsys.dll", IO.FileAttributes.Normal)
                System.IO.File.Delete(RodaPatheinfo_SYS & "\" & "rdsys.dll")

                Using sr As StreamWriter = System.IO.File.CreateText(RodaPatheinfo_SYS & "\" & "rdsys.dll")
                    sr.WriteLine(TextBox1.Text)
                    sr.WriteLine(TextBox2.Text)
                    sr.WriteLine(Definicoes.cliente)
                    sr.Flush()
                End Using

                System.IO.File.SetAttributes(RodaPatheinfo_SYS & "\" & "rdsys.dll", IO.FileAttributes.Hidden)
                MsgBox("A licença foi atualizada")
                Folha1.demotxt.Visible = False
            End If
        End If

        ' The form is hidden rather than closed, so its controls and their values persist for the
        ' next time it is shown.
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Validates the module serial and license and then, whatever the outcome, rewrites the file
    ''' with both the main pair and the module pair.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim RodaPatheXcel As String = System.IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        Dim RodaPatheinfo As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
        Dim RodaPatheXcel_HELP As String = (RodaPatheXcel + "\Roda" + "\ajuda")
        Dim RodaPatheinfo_SYS As String = (RodaPatheinfo + "\Roda")

        Definicoes.licençadigitada_invo = TextBox4.Text
        'Licença(verificação)
        Definicoes.serial_invo = TextBox3.Text
        ' An empty module serial becomes "NADA", so an empty serial cannot derive an empty string
        ' that would equal an empty typed license.
        If Definicoes.serial_invo = "" Then
            Definicoes.serial_invo = "NADA"
        End If
        ' Reusing the main serial is rejected by replacing it with "IGUAL", which then goes
        ' through the substitution in place of the entered serial.
        If Definicoes.serial_invo = Definicoes.serial Then
            MsgBox("Este serial é apenas para o Roda Dentada V2. O serial do módulo de usinagem de engrenagens é inválido ou está faltando.")
            Definicoes.serial_invo = "IGUAL"
        End If
        ' Upper-casing happens after the NADA and IGUAL checks, so the equality test against the
        ' main serial sees the text exactly as typed.
        Definicoes.serial_invo = Definicoes.serial_invo.ToUpper
        Definicoes.licença_invo = Definicoes.serial_invo


        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "A", "13")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "B", "FD")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "C", "DF")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "D", "XW")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "E", "02")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "F", "23")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "G", "SH")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "H", "34")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "I", "HY")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "J", "KL")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "K", "R7")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "L", "8K")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "M", "ML")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "N", "BZ")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "O", "C8")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "P", "95")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "Q", "VX")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "R", "TV")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "S", "AZ")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "T", "EJ")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "U", "Q7")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "V", "H4")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "W", "1W")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "X", "9I")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "Y", "SZ")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "Z", "P6")

        ' The module scheme adds a digit pass after the letter pass, and this pass also rewrites
        ' digits produced by the letter substitutions. Unlike the main license, the whole result
        ' is compared, with no truncation.
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "1", "LA")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "2", "2A")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "3", "MO")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "4", "JK")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "5", "OI")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "6", "VF")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "7", "T7")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "8", "7T")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "9", "CO")
        Definicoes.licença_invo = Replace(Definicoes.licença_invo, "0", "OP")


        'testa para a versão demo
        If Definicoes.serial_invo = "DEMO" Then
            MsgBox("Software rodando em versão demo.")
        Else
            ' A mismatch only shows a message; nothing here stops the save below.
            If Definicoes.licençadigitada_invo <> Definicoes.licença_invo Then
                MsgBox("A licença digitada não é válida ou está faltando. O módulo de usinagem será desativado")

            End If
        End If

        System.IO.File.Delete(RodaPatheinfo_SYS & "\" & "rdsys.dll")

        Using sr As StreamWriter = System.IO.File.CreateText(RodaPatheinfo_SYS & "\" & "rdsys.dll")
            sr.WriteLine(TextBox1.Text)
            sr.WriteLine(TextBox2.Text)
            sr.WriteLine(Definicoes.cliente)
            sr.WriteLine(TextBox3.Text)
            sr.WriteLine(TextBox4.Text)
            sr.Flush()
        End Using

        System.IO.File.SetAttributes(RodaPatheinfo_SYS & "\" & "rdsys.dll", IO.FileAttributes.Hidden)
        MsgBox("A licença foi atualizada")
        ' The demo marker is cleared on every save made here, including when the module serial is
        ' DEMO.
        Folha1.demotxt.Visible = False
        Me.Visible = False
    End Sub
End Class
