''' <summary>
''' Checks the typed license against a code built from the serial, and stops the application when
''' the code does not match, the license has expired or it covers an older version. Inputs come from
''' shared variables (serial, licençadigitada). Results are left in shared ones (licença, versaomax,
''' datalimite, versaoCOMP). The typed license is read by fixed positions: characters 1–12 are the
''' key, 13–15 the version, 16–18 the day, 19–22 the year and 23–25 the month. The DEMO serial skips
''' all decoding and only shows the demo label on Folha1.
''' </summary>
Module Verifica_licenca
    Public Sub verifica()
        serial = serial.ToUpper
        licença = serial
        Dim palavra As String
        If serial = "DEMO" Then
            palavra = 123456789123
        Else
            ' The replacements run in order, each on the output of the ones before, so one letter
            ' can be rewritten several times; for example "C" becomes "DF", then "XWF", "XW23",
            ' "X1W23" and finally "9I1W23".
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

            ' Only the first 12 characters take part in the match, both here and in the typed
            ' license.
            licença = Mid(licença, 1, 12)
            palavra = Mid(licençadigitada, 1, 12)

            Dim versaomaxima As String
            versaomaxima = Mid(licençadigitada, 13, 3)
            Dim versao1 As Integer
            ' Example: "012" divided by 3 gives version 4; a non-numeric slice makes the implicit
            ' conversion throw.
            versao1 = versaomaxima / 3
            versaomax = versao1

            Dim valorDigitado As String
            Dim dia As Integer
            valorDigitado = Mid(licençadigitada, 16, 3)
            dia = 200 - valorDigitado

            Dim valorDigitado2 As String
            Dim ano As Integer
            valorDigitado2 = Mid(licençadigitada, 19, 4)
            ' Example: "4037" gives (4037 + 13) / 2 = 2025; the year 1111, from "2209", skips the
            ' expiry check.
            ano = ((valorDigitado2 + 13) / 2)

            Dim valorDigitado3 As String
            Dim mes As Integer
            valorDigitado3 = Mid(licençadigitada, 23, 3)
            mes = 300 - valorDigitado3

            If ano = 1111 Then
            Else
                Dim DataAtual As Date
                ' The date is built day first and becomes a Date, using the current culture, only
                ' when it is subtracted.
                datalimite = (dia) & "/" & mes & "/" & ano
                DataAtual = Now.ToShortDateString
                Dim DiasCorridos As TimeSpan
                DiasCorridos = Now.Subtract(datalimite)
                Dim verifica_dias_old As Integer
                ' The elapsed days are negated, so a negative value means today is past the limit
                ' date.
                verifica_dias_old = 0 - DiasCorridos.Days
                If verifica_dias_old < 0 Then
                    If serial = "DEMO" Then
                    Else
                        MsgBox("Licença expirada.")
                        MsgBox("Coloque o serial = DEMO para iniciar em modo de Demonstração.")
                        End
                    End If
                Else
                End If
            End If
            versaoCOMP = Mid(My.Application.Info.Version.ToString, 7)

            If versaoCOMP > versaomax Then
                MsgBox("Esta licença é para uma versão anterior deste software. Favor introduzir uma licença válida.")
                End
            End If

        End If
        If serial = "DEMO" Then
            Folha1.demotxt.Visible = True
        Else
            ' A mismatch shows two messages and then ends the process through End.
            If palavra <> licença Then
                MsgBox("A licença digitada não é válida ou está faltando, favor introduzir uma licença válida no menu Ajuda")
                MsgBox("Coloque o serial = DEMO para iniciar em modo de Demonstração.")
                End
            End If
        End If

    End Sub
End Module
