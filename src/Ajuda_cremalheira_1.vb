''' <summary>
''' Module Ajuda_cremalheira_1 hides six picture boxes on the Cremalheira_1 form by setting their
''' Visible property to False, so none of them remains shown.
''' </summary>
Module Ajuda_cremalheira_1

    Public Sub Desliga_todas_imagens_cre()
        Cremalheira_1.PictureBoxsp3pc.Visible = False
        Cremalheira_1.PictureBox3pc.Visible = False
        Cremalheira_1.PictureBox5pc.Visible = False
        Cremalheira_1.PictureBox6pc.Visible = False
        Cremalheira_1.PictureBox10pc.Visible = False
        Cremalheira_1.PictureBox8pc.Visible = False
    End Sub


End Module
