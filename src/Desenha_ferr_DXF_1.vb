''' <summary>
''' Appends to the drawing's DXF file a rectangle whose corner at p1 is rounded, and logs each
''' straight side to Matrix_acab.txt. Corners p2, p3 and p4 come from p1dx/p1dy, the width df11, the
''' height af11 and the rotation angdf, and the fillet radius is read from the text of Invo.Rcferrc.
''' Four LINE entities go from the fillet's end on the base, round the rectangle, to the fillet's
''' end on the adjacent side, and a closing ARC of that radius joins the two. Both files are opened
''' for appending and flushed when their Using blocks close.
''' </summary>
Module Desenha_ferr_DXF_1
    Public Sub Desenha_fer_1()
        ' p2 lies df11 along the rotated local x axis; with angdf = 0 it is (p1dx + df11, p1dy).
        p2dx = p1dx + df11 * Math.Cos(angdf)
        p2dy = p1dy - df11 * Math.Sin(angdf)

        ' Subtracting π/2 and negating the sine turns the offset toward rotated local y, since
        ' cos(angdf − π/2) = sin(angdf) and −sin(angdf − π/2) = cos(angdf). With angdf = 0 this
        ' gives p3 = (p2dx, p2dy + af11) and, below, p4 = (p1dx, p1dy + af11).
        p3dx = p2dx + af11 * Math.Cos(angdf - Math.PI / 2)
        p3dy = p2dy - af11 * Math.Sin(angdf - Math.PI / 2)

        p4dx = p1dx + af11 * Math.Cos(angdf - Math.PI / 2)
        p4dy = p1dy - af11 * Math.Sin(angdf - Math.PI / 2)

        ' CDbl parses with the current culture and throws InvalidCastException on non-numeric
        ' text, which happens before either file is opened.
        fator3 = CDbl(Invo.Rcferrc.Text)

        ' 1.4142 approximates √2, so a center fator26 away at 45° sits at (r, r) in the local
        ' frame, tangent to both sides that meet at p1.
        fator26 = fator3 * 1.4142
        fator27 = 1
        fator28 = 9.1877
        fator29 = 9.1877
        fator30 = 9.1877

        Dim comprimento, alt As Double
        Dim x4 As String
        Dim string3 As String

        ' Matrix_acab.txt gets four values per straight side (start x, start y, end x, end y)
        ' through WriteLine(Double), so they keep the culture's decimal separator. The arc is not
        ' logged there.
        Using arquivo3 As System.IO.StreamWriter = System.IO.File.AppendText(caminho & "Matrix_acab.txt")
        Using arquivo As System.IO.StreamWriter = System.IO.File.AppendText(caminho & nomearq & "_invo.DXF")
            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("76")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            ' The line color is the shared corsimu value, not a fixed number.
            arquivo.WriteLine(corsimu)
            arquivo.WriteLine("10")
            ' The base side starts fator3 along local x from p1, where the fillet ends, rather
            ' than at p1 itself; with r = 2 and angdf = 0 that is (p1dx + 2, p1dy).
            comprimento = fator3 * Math.Cos(0 - angdf)
            alt = fator3 * Math.Sin(0 - angdf)
            ' Folha1.virg.Text serves as the number-to-text step, and each comma is replaced by a
            ' period for DXF.
            Folha1.virg.Text = p1dx + comprimento
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p1dy + alt
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")

            arquivo.WriteLine("11")
            Folha1.virg.Text = p2dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("21")
            Folha1.virg.Text = p2dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo3.WriteLine(p1dx + comprimento)
            arquivo3.WriteLine(p1dy + alt)
            arquivo3.WriteLine(p2dx)
            arquivo3.WriteLine(p2dy)

            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("77")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine(corsimu)
            arquivo.WriteLine("10")
            Folha1.virg.Text = p2dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p2dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("11")
            Folha1.virg.Text = p3dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("21")
            Folha1.virg.Text = p3dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo3.WriteLine(p2dx)
            arquivo3.WriteLine(p2dy)
            arquivo3.WriteLine(p3dx)
            arquivo3.WriteLine(p3dy)

            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("78")
            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine(corsimu)
            arquivo.WriteLine("10")
            Folha1.virg.Text = p3dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p3dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("11")
            Folha1.virg.Text = p4dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("21")
            Folha1.virg.Text = p4dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo3.WriteLine(p3dx)
            arquivo3.WriteLine(p3dy)
            arquivo3.WriteLine(p4dx)
            arquivo3.WriteLine(p4dy)

            arquivo.WriteLine("0")
            arquivo.WriteLine("LINE")
            arquivo.WriteLine("5")
            arquivo.WriteLine("79")

            arquivo.WriteLine("8")
            arquivo.WriteLine("0")
            arquivo.WriteLine("62")
            arquivo.WriteLine(corsimu)
            arquivo.WriteLine("10")
            Folha1.virg.Text = p4dx
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("20")
            Folha1.virg.Text = p4dy
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")
            arquivo.WriteLine("11")

            ' The last side stops fator3 along local y from p1 (angle π/2 − angdf), at the
            ' fillet's other end; with r = 2 and angdf = 0 that is (p1dx, p1dy + 2).
            comprimento = fator3 * Math.Cos(Math.PI / 2 - angdf)
            alt = fator3 * Math.Sin(Math.PI / 2 - angdf)

            Folha1.virg.Text = (p1dx + comprimento)
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("21")
            Folha1.virg.Text = (p1dy + alt)
            string3 = Replace(Folha1.virg.Text, ",", ".")
            arquivo.WriteLine(string3)
            arquivo.WriteLine("31")
            arquivo.WriteLine("0.0")
            arquivo3.WriteLine(p4dx)
            arquivo3.WriteLine(p4dy)
            arquivo3.WriteLine(p1dx + comprimento)
            arquivo3.WriteLine(p1dy + alt)

            '2012 ARCO PARA CIMA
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
            ' With r = 2 and angdf = 0 the center is 2.8284 at 45°, about (p1dx + 2, p1dy + 2).
            ' The 180° to 270° sweep then runs counter-clockwise from (p1dx, p1dy + 2) to (p1dx +
            ' 2, p1dy), closing the outline.
            comprimento = fator26 * Math.Cos((Math.PI / 4) - angdf)
            alt = fator26 * Math.Sin((Math.PI / 4) - angdf)
            arquivo.WriteLine(Replace(CStr(p1dx + comprimento), ",", "."))
            arquivo.WriteLine("20")
            arquivo.WriteLine(Replace(CStr(p1dy + alt), ",", "."))
            arquivo.WriteLine("30")
            arquivo.WriteLine("0.0")

            arquivo.WriteLine("40")
            arquivo.WriteLine(Replace(CStr(fator3), ",", "."))
            'Raio
            arquivo.WriteLine("100")
            arquivo.WriteLine("AcDbArc")
            arquivo.WriteLine("50")
            ' Both sweep angles are shifted by angdf in degrees so the fillet turns with the
            ' rectangle.
            arquivo.WriteLine(Replace(CStr(180 - angdf * 180 / Math.PI), ",", "."))
            arquivo.WriteLine("51")
            arquivo.WriteLine(Replace(CStr(270 - angdf * 180 / Math.PI), ",", "."))
        End Using
        End Using
    End Sub
End Module
