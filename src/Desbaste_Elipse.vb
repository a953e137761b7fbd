''' <summary>
''' Shows an ellipse drawing and lets the user adjust it. On load it copies two values from the Invo
''' form into editable boxes, and Button2 writes the edited values back to Invo. Dragging on the
''' picture box pans the view by adding the drag distance to the DX and DY offset boxes, and the
''' mouse wheel changes the scale held in escform. Each pan, each zoom and each Button3 click ends
''' by calling Redesenha_elipse_r1.redesenha_elipse_1 to redraw.
''' </summary>
Public Class Desbaste_Elipse
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Redesenha_elipse_r1.redesenha_elipse_1()
    End Sub
    Private Sub Desbaste_Elipse_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = Invo.DUIc.Text
        TextBox2.Text = Invo.DUeixoB1c.Text
        ' A pontodecimal value of 1 selects the comma as decimal separator for this factor; any
        ' other value selects the period.
        If (pontodecimal = 1) Then
            FatorAjEscc.Text = "3,837"
        Else
            FatorAjEscc.Text = "3.837"
        End If

        Me.BackColor = fundocolor


    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub PictureBox1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DragLeave

    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick

    End Sub
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Stores the drag start point, which MouseUp subtracts from the release point.
        mousexinic = e.X
        mouseyinic = e.Y
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave

    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        mousexfinal = e.X
        mouseyfinal = e.Y
        ' The current offsets are read back from their text boxes and the drag distance is added
        ' to them. For example, an offset of 10 and a drag from x=50 to x=80 gives 40.
        panx = DXformc.Text
        pany = DYformc.Text
        DXformc.Text = panx + (mousexfinal - mousexinic)
        DYformc.Text = pany + (mouseyfinal - mouseyinic)
        Call Redesenha_elipse_r1.redesenha_elipse_1()
    End Sub
    ''' <summary>
    ''' Any positive delta zooms in one step; every other delta
    ''' zooms out one step. The scale never drops below 1.
    ''' </summary>
    Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseWheel
        If (e.Delta > 0) Then
            escform += 1
            escformc.Text = escform
        Else
            escform -= 1
            If (escform < 1) Then escform = 1
            escformc.Text = escform
        End If
        Call Redesenha_elipse_r1.redesenha_elipse_1()


    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Invo.DUDesbIncl1c.Text = TextBox1.Text
        Invo.DUeixoB1c.Text = TextBox2.Text
    End Sub
End Class
