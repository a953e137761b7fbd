Module POSmeio3_r1
    Public Sub Pospmeio_3()

        'volta à primeira  ---- colocar preenchimento f3
        raioponto = Math.Sqrt(Math.Pow(Xrasgocentral, 2) + Math.Pow(Yrasgocentral, 2))
        ' Starts from the last point saved by Pospmeio_1 before the tool offset was applied.
        ainivert = Math.Atan(Xrasgocentral / Yrasgocentral)
        'angulo no dente em rad


        ' para fazer as celhas de entrada e saida da roda x e y=0
        afinal = 180 / Z1 * Math.PI / 180 - ainivert


        ' nova geometria
        XF1(DivFU) = Math.Cos(afinal) * raioponto
        YF1(DivFU) = -(Math.Sin(afinal) * raioponto)
        Folha1.virg.Text = XF1(DivFU)
        xx1 = Val(Replace(Folha1.virg.Text, ",", "."))
        Folha1.virg.Text = YF1(DivFU)
        yy1 = Val(Replace(Folha1.virg.Text, ",", "."))
        '   Envio para o ficheiro dos pontos calculados  para gravar em DXF

        phiK1 = phiK1rad * 180 / Math.PI
        alphae1 = alfae1rad * 180 / Math.PI
        alfainiCrad = phiK1rad
    End Sub
End Module
