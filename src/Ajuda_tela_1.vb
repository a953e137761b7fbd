''' <summary>
''' Provides one routine that hides PictureBox2 through PictureBox9 on Folha1 by setting each one's
''' Visible to False, so repeated calls have the same effect.
''' </summary>
Module Ajuda_tela_1

    Sub Desliga_todas_imagens()
        Folha1.PictureBox2.Visible = False
        Folha1.PictureBox3.Visible = False
        Folha1.PictureBox4.Visible = False
        Folha1.PictureBox5.Visible = False
        Folha1.PictureBox6.Visible = False
        Folha1.PictureBox7.Visible = False
        Folha1.PictureBox8.Visible = False
        Folha1.PictureBox9.Visible = False
    End Sub
End Module
