''' <summary>
''' Finishes a run by building the CNC finishing program from the shared header, the flank text
''' blocks and the footer. It shows that program on the log form, copies it to the clipboard, then
''' appends the closing entities to the DXF drawing. The DXF file must already hold the
''' SECTION/ENTITIES header that Pospini_1 writes, because AppendText only adds to it and the ENDSEC
''' and EOF written here close that section and the file.
''' </summary>
Module POSfimprograma_r1
    Public Sub Pospfimprograma_1()
        ' With Canal_central checked, fundotexto and fundotextoF2 (which Pospras_1 resets to
        ' empty) are placed before the flank blocks.
        If Not Invo.Canal_central.Checked Then
            diamtexto2flanco = CabecalhoCNC + diamtexto + diamtextoF2 + finalCNC
        Else
            diamtexto2flanco = CabecalhoCNC + fundotexto + fundotextoF2 + diamtexto + diamtextoF2 + finalCNC
        End If
        LOGform.Text = "Programa de acabamento"
        'Place text in the clipboard
        Clipboard.SetText(diamtexto2flanco)

        LOGform.Lista_de_pontos.Text = diamtexto2flanco

        Using sw_1 As IO.StreamWriter = IO.File.AppendText(caminho + nomearq + "_invo.DXF")

            sw_1.WriteLine("0")
            sw_1.WriteLine("CIRCLE")
            sw_1.WriteLine("5")
            sw_1.WriteLine("76")
            sw_1.WriteLine("330")
            sw_1.WriteLine("1F")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbEntity")
            sw_1.WriteLine("8")
            sw_1.WriteLine("0")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbCircle")
            sw_1.WriteLine("10")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("20")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("30")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("40")
            ' Outer circle radius under DXF group code 40. The number is turned into text through
            ' the text box and any comma becomes a point, so the DXF always gets a period decimal:
            ' in a comma locale, DE1 = 101 gives 50,5, which is written as 50.5.
            Folha1.virg.Text = DE1 / 2
            yy2 = Replace(Folha1.virg.Text, ",", ".")
            sw_1.WriteLine(yy2)
            sw_1.WriteLine("0")
            sw_1.WriteLine("CIRCLE")
            sw_1.WriteLine("5")
            sw_1.WriteLine("76")
            sw_1.WriteLine("330")
            sw_1.WriteLine("1F")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbEntity")
            sw_1.WriteLine("8")
            sw_1.WriteLine("0")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbCircle")
            sw_1.WriteLine("10")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("20")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("30")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("40")
            ' Second circle on the same centre, with radius DI1 / 2.
            Folha1.virg.Text = DI1 / 2
            yy2 = Replace(Folha1.virg.Text, ",", ".")
            sw_1.WriteLine(yy2)
            'texto ajuste ligações
            sw_1.WriteLine("0")
            sw_1.WriteLine("TEXT")
            sw_1.WriteLine("5")
            sw_1.WriteLine("77")
            sw_1.WriteLine("330")
            sw_1.WriteLine("1F")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbEntity")
            sw_1.WriteLine("8")
            sw_1.WriteLine("0")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbText")
            sw_1.WriteLine("10")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("20")
            ' The note's Y sits 50 units below the bottom of the outer circle: DE1 = 100 gives
            ' -100.
            Folha1.virg.Text = (-1 * (DE1 / 2)) - 50
            yy2 = Replace(Folha1.virg.Text, ",", ".")
            sw_1.WriteLine(yy2)
            sw_1.WriteLine("30")
            sw_1.WriteLine("0.0")
            sw_1.WriteLine("40")
            sw_1.WriteLine("10.0")
            sw_1.WriteLine("1")
            sw_1.WriteLine("Desenho gerado sem folga nos dentes")
            sw_1.WriteLine("100")
            sw_1.WriteLine("AcDbText")

            sw_1.WriteLine("0")
            sw_1.WriteLine("ENDSEC")

            sw_1.WriteLine("0")
            sw_1.WriteLine("EOF")

            sw_1.Flush()
        End Using

        ' Pospmeio_1 sets errdb1 to 1 whenever a step diameter was clamped to Dlimusi.
        errdb1 = 0         ' limpa indicador de erro de distancia para o diametro interior

    End Sub
    
End Module
