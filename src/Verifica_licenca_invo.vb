''' <summary>
''' Checks the add-on module's license and makes Invo visible only when the typed add-on license
''' equals the encoded add-on serial. It reads serial_invo and licençadigitada_invo and writes
''' licença_invo. It also compares the add-on serial with the main serial, so serial should already
''' be set when this runs. Unlike the main check, it never ends the application; a failure only
''' shows messages.
''' </summary>
Module Verifica_licenca_invo
    Public Sub verifica_invo()
        ' An empty serial becomes "NADA", so it is encoded like any other word rather than
        ' compared as empty.
        If serial_invo = "" = True Then
            serial_invo = "NADA"
        End If
        ' When the main serial is reused here, "IGUAL" is encoded in its place, so the typed
        ' license must match that word instead.
        If serial_invo = serial = True Then
            MsgBox("Este serial é apenas para o Roda Dentada V2. O serial do módulo de usinagem de engrenagens é inválido ou está faltando.")

            serial_invo = "IGUAL"
        End If
        serial_invo = serial_invo.ToUpper
        licença_invo = serial_invo
        licença_invo = Replace(licença_invo, "A", "13")
        licença_invo = Replace(licença_invo, "B", "FD")
        licença_invo = Replace(licença_invo, "C", "DF")
        licença_invo = Replace(licença_invo, "D", "XW")
        licença_invo = Replace(licença_invo, "E", "02")
        licença_invo = Replace(licença_invo, "F", "23")
        licença_invo = Replace(licença_invo, "G", "SH")
        licença_invo = Replace(licença_invo, "H", "34")
        licença_invo = Replace(licença_invo, "I", "HY")
        licença_invo = Replace(licença_invo, "J", "KL")
        licença_invo = Replace(licença_invo, "K", "R7")
        licença_invo = Replace(licença_invo, "L", "8K")
        licença_invo = Replace(licença_invo, "M", "ML")
        licença_invo = Replace(licença_invo, "N", "BZ")
        licença_invo = Replace(licença_invo, "O", "C8")
        licença_invo = Replace(licença_invo, "P", "95")
        licença_invo = Replace(licença_invo, "Q", "VX")
        licença_invo = Replace(licença_invo, "R", "TV")
        licença_invo = Replace(licença_invo, "S", "AZ")
        licença_invo = Replace(licença_invo, "T", "EJ")
        licença_invo = Replace(licença_invo, "U", "Q7")
        licença_invo = Replace(licença_invo, "V", "H4")
        licença_invo = Replace(licença_invo, "W", "1W")
        licença_invo = Replace(licença_invo, "X", "9I")
        licença_invo = Replace(licença_invo, "Y", "SZ")
        licença_invo = Replace(licença_invo, "Z", "P6")
        ' Digits are replaced after letters, so the digits made by the letter pass are rewritten
        ' too: "A" gives "13" and then "LAMO".
        licença_invo = Replace(licença_invo, "1", "LA")
        licença_invo = Replace(licença_invo, "2", "2A")
        licença_invo = Replace(licença_invo, "3", "MO")
        licença_invo = Replace(licença_invo, "4", "JK")
        licença_invo = Replace(licença_invo, "5", "OI")
        licença_invo = Replace(licença_invo, "6", "VF")
        licença_invo = Replace(licença_invo, "7", "T7")
        licença_invo = Replace(licença_invo, "8", "7T")
        licença_invo = Replace(licença_invo, "9", "CO")
        licença_invo = Replace(licença_invo, "0", "OP")

        ' The whole encoded string is compared, not a 12-character prefix as in the main check.
        If licençadigitada_invo = licença_invo = False Then
            MsgBox("Este aplicativo não faz parte do Roda Dentada V2. É um módulo vendido separadamente. Favor introduzir uma licença válida no menu Ajuda.")
            MsgBox("O aplicativo Usinagem de engrenagens não está licenciado. Entre em contato com a TALNELOR para adquirir este recurso.")
        Else
            Invo.Visible = True
        End If


    End Sub
End Module
