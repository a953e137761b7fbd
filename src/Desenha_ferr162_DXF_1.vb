''' <summary>
''' Appends to the drawing's DXF file a chain of three LINE and two ARC entities that join end to
''' end into one profile, with its sizes taken from one of two presets. The selection in Invo.D162Dc
''' fills the shared fator variables, which then act as polar radii and angles measured from the
''' shared origin p1dx/p1dy. Each point is p1 plus r times (cos(θ − angdf), sin(θ − angdf)), so the
''' shape is laid out in a local frame and turned clockwise by angdf radians about p1. caminho,
''' nomearq, p1dx, p1dy and angdf must be set before the call. The file is opened for appending and
''' only entity records are written here.
''' </summary>
Module Desenha_ferr162_DXF_1
    Public Sub DeseDesenha_fer162_1()
        ' Preset 1 is preset 0 scaled by 1.5 in every radius this routine reads (fator3 0.8 → 1.2,
        ' fator14 1.5382 → 2.3073, fator24 12.0771 → 18.1156), with the angles unchanged; the one
        ' exception is the first line's outer start, which moves from 45 to 60. Any other index
        ' leaves the fator values from whatever ran last.
        If Invo.D162Dc.SelectedIndex = 0 Then
            fator1 = 45
            fator2 = 43.6862
            fator3 = 0.8
            fator4 = 44.9589
            fator5 = 1.9577
            fator6 = 44.438
            fator7 = 0.5264
            fator8 = 44.2072
            fator9 = 2.2313
            fator10 = 44.7214
            fator11 = 2.8441
            fator12 = 37.1615
            fator13 = 9.1877
            fator14 = 1.5382
            fator15 = 31.3388
            fator16 = 0.77
            fator17 = 43.1252
            fator18 = 1.9581
            fator19 = 88.7984
            fator20 = 2.368
            fator21 = 70.439
            fator22 = 2.8577
            fator23 = 84.4056
            fator24 = 12.0771
            fator25 = 49.5306
            fator26 = 9.1877
            fator27 = 9.1877
            fator28 = 9.1877
            fator29 = 9.1877
            fator30 = 9.1877
        End If
        If Invo.D162Dc.SelectedIndex = 1 Then

            fator1 = 60
            fator2 = 58.0294
            fator3 = 1.2
            fator4 = 59.9382
            fator5 = 2.9365
            fator6 = 59.157
            fator7 = 0.7896
            fator8 = 58.8108
            fator9 = 3.3469
            fator10 = 59.5821
            fator11 = 4.1662
            fator12 = 48.2422
            fator13 = 13.7815
            fator14 = 2.3073
            fator15 = 31.3388
            fator16 = 1.155
            fator17 = 43.1252
            fator18 = 2.9372
            fator19 = 88.7984
            fator20 = 3.5519
            fator21 = 70.439
            fator22 = 4.2866
            fator23 = 84.4056
            fator24 = 18.1156
            fator25 = 49.5306
            fator26 = 9.1877
            fator27 = 9.1877
            fator28 = 9.1877
            fator29 = 9.1877
            fator30 = 9.1877
        End If
        Dim comprimento, alt, comprimento1, alt1 As Double
        Dim x4 As String
        ' Numbers pass through Folha1.virg.Text or CStr, which format with the current culture,
        ' and each comma is replaced by a period because DXF reads only the period as a decimal
        ' separator.
        Using arquivo As System.IO.StreamWriter = System.IO.File.AppendText(caminho & nomearq & "_invo.DXF")

            ' Each entity is a run of group-code/value line pairs: 0 names the entity, 5 a handle,
            ' 8 the layer, 62 the color number, 10/20/30 the first point and 11/21/31 the second
            ' point.
            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("76")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine("2")
            arquivo.WriteLine("10")
            ' The first line runs along the rotated local x axis from fator1 to fator1 − fator2
            ' out from p1; with preset 0 and angdf = 0 it goes from (p1dx + 45, p1dy) to (p1dx +
            ' 1.3138, p1dy).
            Folha1.virg.Text = p1dx + fator1 * Math.Cos(angdf)
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p1dy - fator1 * Math.Sin(angdf)
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("11")
            Folha1.virg.Text = p1dx + (fator1 - fator2) * Math.Cos(angdf)
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("21")
            Folha1.virg.Text = (p1dy - (fator1 - fator2) * Math.Sin(angdf))
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("0")
            arquivo.WriteLine("ARC")
            arquivo.WriteLine("5")
            arquivo.WriteLine("77D")
            arquivo.WriteLine("330")
            arquivo.WriteLine("402")
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbEntity")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbCircle")
            arquivo.WriteLine("10")
            ' The arc center lies fator14 out at fator15 degrees. With preset 0 that is about
            ' (1.3138, 0.8000) in the local frame, straight above the first line's end by the
            ' radius fator3 = 0.8, so the arc's 270° point lands on that end.
            comprimento = fator14 * Math.Cos((fator15 * Math.PI / 180) - angdf)
            alt = fator14 * Math.Sin((fator15 * Math.PI / 180) - angdf)

            arquivo.WriteLine(Replace(CStr(p1dx + comprimento), ",", "."))
            arquivo.WriteLine("20")
            arquivo.WriteLine(Replace(CStr(p1dy + alt), ",", "."))
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("40")
            arquivo.WriteLine(Replace(CStr(fator3), ",", "."))
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbArc")
            arquivo.WriteLine("50")
            ' DXF arcs run counter-clockwise from the 50 angle to the 51 angle in degrees. angdf
            ' is therefore turned into degrees and subtracted so the sweep, here 200° to 270°,
            ' rotates with the rest of the profile.
            arquivo.WriteLine(Replace(CStr(200 - angdf * 180 / Math.PI), ",", "."))
            arquivo.WriteLine("51")
            arquivo.WriteLine(Replace(CStr(270 - angdf * 180 / Math.PI), ",", "."))

            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("76")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine("2")
            arquivo.WriteLine("10")
            ' The second line starts at the first arc's 200° point (0.77 at 43.1252°, about
            ' (0.562, 0.526) locally with preset 0). It ends at the second arc's 200° point
            ' (1.9581 at 88.7984°, about (0.041, 1.958)).
            comprimento = fator16 * Math.Cos((fator17 * Math.PI / 180) - angdf)
            alt = fator16 * Math.Sin((fator17 * Math.PI / 180) - angdf)
            comprimento1 = fator18 * Math.Cos((fator19 * Math.PI / 180) - angdf)
            alt1 = fator18 * Math.Sin((fator19 * Math.PI / 180) - angdf)

            Folha1.virg.Text = p1dx + comprimento
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p1dy + alt
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("11")
            Folha1.virg.Text = p1dx + comprimento1
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("21")
            Folha1.virg.Text = p1dy + alt1
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("0")
            arquivo.WriteLine("ARC")
            arquivo.WriteLine("5")
            arquivo.WriteLine("77D")
            arquivo.WriteLine("330")
            arquivo.WriteLine("402")
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbEntity")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbCircle")
            arquivo.WriteLine("10")
            ' The second arc uses the same radius fator3 and is centered fator20 out at fator21
            ' degrees, about (0.793, 2.231) locally with preset 0.
            comprimento = fator20 * Math.Cos((fator21 * Math.PI / 180) - angdf)
            alt = fator20 * Math.Sin((fator21 * Math.PI / 180) - angdf)

            arquivo.WriteLine(Replace(CStr(p1dx + comprimento), ",", "."))
            arquivo.WriteLine("20")
            arquivo.WriteLine(Replace(CStr(p1dy + alt), ",", "."))
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("40")
            arquivo.WriteLine(Replace(CStr(fator3), ",", "."))
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbArc")
            arquivo.WriteLine("50")
            ' This sweep starts at the 130° point, which meets the last line, and ends at the 200°
            ' point, which meets the second line.
            arquivo.WriteLine(Replace(CStr(130 - angdf * 180 / Math.PI), ",", "."))
            arquivo.WriteLine("51")
            arquivo.WriteLine(Replace(CStr(200 - angdf * 180 / Math.PI), ",", "."))

            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("76")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine("2")
            arquivo.WriteLine("10")
            ' The last line leaves the second arc's 130° point (about (0.279, 2.844) locally). It
            ' runs out to fator24 at fator25 degrees, about (7.837, 9.189) with preset 0, where
            ' the profile stops.
            comprimento = fator22 * Math.Cos((fator23 * Math.PI / 180) - angdf)
            alt = fator22 * Math.Sin((fator23 * Math.PI / 180) - angdf)
            comprimento1 = fator24 * Math.Cos((fator25 * Math.PI / 180) - angdf)
            alt1 = fator24 * Math.Sin((fator25 * Math.PI / 180) - angdf)

            Folha1.virg.Text = p1dx + comprimento
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p1dy + alt
            x4 = Replace(Folha1.virg.Text, ",", ".")

            arquivo.WriteLine(x4)
            arquivo.WriteLine("11")
            Folha1.virg.Text = p1dx + comprimento1
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("21")
            Folha1.virg.Text = p1dy + alt1
            x4 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(x4)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
        End Using
    End Sub

End Module
