' Sets up the gear calculation form when it loads. It builds the working folders under My
' Documents and reads licence lines from a file in common application data. It loads the starting
' values from the input controls and clears the change flags. It applies the preference texts and
' colours, then decodes the expiry date from the typed licence and shows a warning when few days
' remain. The late exits for a demo serial and for a decoded year of 1111 stop only the expiry
' part.
Imports System.Math
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Partial Public Class Folha1
    Inherits System.Windows.Forms.Form

    Private Sub Folha1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim chavecalc As String

        Dim mydatafile As String

        Dim mydatafilep As String

        Dim virgula As Integer

        Dim directory As String


        ' Every working path below hangs off the user's My Documents folder.
        mydatafilep = System.IO.Path.GetFullPath(My.Computer.FileSystem.SpecialDirectories.MyDocuments)
        Dim folder_Name As String

        folder_Name = System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)

        caminho = mydatafilep & "\roda\"
        caminhomodelo = mydatafilep & "\roda\Modelos\"
        caminhoinvo = mydatafilep & "\roda\"
        caminhosf = mydatafilep & "\roda\"
        caminhoajuda = caminho & "\ajuda\"

        SaveFileDialog1.FileName = caminho & "roda.rdt"
        SaveFileDialog1.InitialDirectory = caminho
        OpenFileDialog1.InitialDirectory = caminho

        directory = mydatafilep & "\Roda\ajuda"

        mydatafile = folder_Name & "\Roda"


        ' Reads five lines in fixed order, so the file's line layout must match these assignments.
        ' A missing file makes File.OpenText throw out of the Load handler.
        Using sr As StreamReader = File.OpenText(mydatafile & "\rdsys.dll")
            serial = sr.ReadLine()

            licençadigitada = sr.ReadLine()
            cliente = sr.ReadLine()
            serial_invo = sr.ReadLine()
            licençadigitada_invo = sr.ReadLine()

        End Using
        ' Appends a timestamp so each session gets its own default file name, which also becomes
        ' the window title.
        nomearq = nomearq + Now.ToString("_dd_MM_yyyy_HH_mm_ss") & ".rdt"
        ' Built from its own base name, like the data and text file names.
        nomeimage = nomeimage + Now.ToString("_dd_MM_yyyy_HH_mm_ss") & ".jpg"
        nomearqtxt = nomearqtxt + Now.ToString("_dd_MM_yyyy_HH_mm_ss") & ".txt"


        Me.Text = caminho & nomearq

        salvofinal = 0
        ' Formats 0.1 in the current culture and looks for a comma. For "0,1", InStr returns 2 and
        ' Sign makes it 1, so pontodecimal becomes 1; a point separator gives InStr 0 and
        ' pontodecimal 0.
        virgula = Math.Sign(InStr(Format(1 / 10, "0.0"), ","))
        If virgula = 1 Then
            pontodecimal = 1
        Else
            pontodecimal = 0
        End If

        ' Copies the designer's default input values into the shared calculation variables through
        ' implicit string conversion.
        Mn = MNc.Text
        Z1 = Z1c.Text
        Z2 = Z2c.Text

        Alfa = Alfac.Text
        ' Converts degrees to radians, as the Tan call below needs. For 20 degrees this gives
        ' about 0.349.
        Alfarad = Alfa * PI / 180
        Beta = Betac.Text
        Betarad = Beta * PI / 180
        Ec = ECc.Text
        X1 = X1c.Text
        X2 = X2c.Text
        ' Involute of the pressure angle, tan(α) − α. For 20 degrees: 0.364 − 0.349 ≈ 0.0149.
        evoalfa = Tan(Alfarad) - Alfarad
        casa = casac.Text

        Recalcular.Visible = False
        Calcular.Text = "Calcular"

        Button5.ForeColor = Color.Black
        Button5.Visible = False

        Valida_resultados.valida()

        ' Clears all change-tracking flags so the first calculation starts from a clean state.
        primecalc = 0
        mudapino1 = 0
        mudapino2 = 0
        mudanz1 = 0
        mudanz2 = 0
        mudaDE1 = 0
        mudaDE2 = 0
        mudaDI1 = 0
        mudaDI2 = 0
        MudaCh1 = 0
        MudaCh2 = 0


        logrd = ""
        ' Called before the Preferencias text boxes and the colour fields are read, so whatever it
        ' sets is what gets applied here.
        Call Le_preferencia_1()
        AD1c.Text = Preferencias.TextBox1.Text
        AD2c.Text = Preferencias.TextBox5.Text
        FPDc.Text = Preferencias.TextBox2.Text
        FPD2c.Text = Preferencias.TextBox4.Text

        Me.BackColor = fundocolor
        titulo.ForeColor = Textocolor
        Entrada.ForeColor = Textocolor

        GroupBox1.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor
        GroupBox3.ForeColor = Textocolor
        Usinagem.ForeColor = Textocolor

        Label1.ForeColor = Textocolor
        Roda2sim.ForeColor = Textocolor
        Label23.ForeColor = Textocolor
        MNtxt.ForeColor = Textocolor
        Z.ForeColor = Textocolor
        Alfatxt.ForeColor = Textocolor
        Betatxt.ForeColor = Textocolor
        ECtxt.ForeColor = Textocolor
        X.ForeColor = Textocolor
        DEtxt.ForeColor = Textocolor
        DPtxt.ForeColor = Textocolor
        DItxt.ForeColor = Textocolor
        Label15.ForeColor = Textocolor
        Label6.ForeColor = Textocolor

        Label7.ForeColor = Textocolor
        Label17.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        DBtxt.ForeColor = Textocolor
        RP.ForeColor = Textocolor

        Label25.ForeColor = Textocolor
        Label10.ForeColor = Textocolor
        Label12.ForeColor = Textocolor
        Label14.ForeColor = Textocolor
        Label27.ForeColor = Textocolor
        Label28.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label9.ForeColor = Textocolor
        Label11.ForeColor = Textocolor
        Label13.ForeColor = Textocolor
        Label29.ForeColor = Textocolor
        Label18.ForeColor = Textocolor
        Label19.ForeColor = Textocolor
        Label20.ForeColor = Textocolor
        Label21.ForeColor = Textocolor
        Label22.ForeColor = Textocolor
        Label26.ForeColor = Textocolor

        tex.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        RecobrSch.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label16.ForeColor = Textocolor
        ptos_evo_CkBox1.ForeColor = Textocolor
        TransNormc.ForeColor = Textocolor

        PerfGer.ForeColor = Textocolor
        PerfGer2.ForeColor = Textocolor

        analisegeo.ForeColor = Textocolor
        LOGinicio.ForeColor = Textocolor
        GroupBox4.ForeColor = Textocolor


        ' **************calculo da licença*****************************

        serial = serial.ToUpper
        ' Each Replace runs over the whole string in turn. Later steps also rewrite letters
        ' produced by earlier ones, so the result is not a simple one-letter-to-one-code mapping.
        licença = serial
        licença = Replace(licença, "A", "13")
        licença = Replace(licença, "B", "FD")
        licença = Replace(licença, "C", "DF")
        licença = Replace(licença, "D", "XW")
        licença = Replace(licença, "E", "02")
        licença = Replace(licença, "F", "23")
        licença = Replace(licença, "G", "SH")
        licença = Replace(licença, "H", "34")
        licença = Replace(licença, "I", "HY")
        licença = Replace(licença, "J", "KL")
        licença = Replace(licença, "K", "R7")
        licença = Replace(licença, "L", "8K")
        licença = Replace(licença, "M", "ML")
        licença = Replace(licença, "N", "BZ")
        licença = Replace(licença, "O", "C8")
        licença = Replace(licença, "P", "95")
        licença = Replace(licença, "Q", "VX")
        licença = Replace(licença, "R", "TV")
        licença = Replace(licença, "S", "AZ")
        licença = Replace(licença, "T", "EJ")
        licença = Replace(licença, "U", "Q7")
        licença = Replace(licença, "V", "H4")
        licença = Replace(licença, "W", "1W")
        licença = Replace(licença, "X", "9I")
        licença = Replace(licença, "Y", "SZ")
        licença = Replace(licença, "Z", "P6")

        licença = Mid(licença, 1, 12)

        chavecalc = Mid(licençadigitada, 1, 12)
        ' A demo serial skips the expiry check, leaving datalimite unset and Label30 in its
        ' designer state.
        If serial = "DEMO" Then
            Exit Sub
        End If

        Dim d21 As String, firstyear As Integer

        Dim firstm As Integer

        Dim firstday As Integer

        d21 = Mid(licençadigitada, 16, 3)

        ' Fixed character positions of the typed licence carry the date parts, converted
        ' implicitly from strings. For example "185" gives day 15; non-numeric text throws
        ' InvalidCastException.
        firstday = 200 - d21

        Dim d22 As String

        d22 = Mid(licençadigitada, 19, 4)

        ' String plus integer yields a Double, and assigning the half to an Integer rounds to
        ' even. For "0988": (988 + 13) / 2 = 500.5 becomes 500.
        firstyear = (d22 + 13) / 2

        Dim d23 As String

        d23 = Mid(licençadigitada, 23, 3)

        firstm = 300 - d23

        If firstyear = 1111 Then
            Exit Sub
        End If

        ' The text is built day first, so converting it to datalimite depends on the current
        ' culture reading dates day/month/year.
        virg.Text = firstday & "/" & firstm & "/" & firstyear

        datalimite = virg.Text


        Dim dtimer As Date

        Dim datashort As Date

        Dim totaldate As TimeSpan

        Dim Days As Integer

        dtimer = Now

        datashort = CDate(dtimer.ToShortDateString)

        totaldate = Now.Subtract(datalimite)

        ' Negated so a future limit gives a positive count. With the limit at midnight nine and a
        ' half days ahead, Now minus limit is −9.5 days, TimeSpan.Days truncates to −9, and Days
        ' becomes 9.
        Days = totaldate.Days * -1

        ' Any value under 15 shows the warning, including zero and negative counts after the limit
        ' has passed.
        If Days < 15 Then
            Label30.Visible = True
            Label30.Text = "Sua licença irá expirar em " & Days & " dias."
        Else
            Label30.Visible = False
        End If


    End Sub

End Class
