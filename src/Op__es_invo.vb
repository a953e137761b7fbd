''' <summary>
''' An options dialog that stores two choices as 1 or 2 in variables declared outside this class.
''' Alinhape is 1 when vao1 is checked and 2 otherwise, and RadiORlong is 1 when Radialprime is
''' checked and 2 otherwise. The values are updated as the radio buttons change, and read again on
''' load, on Button1 and on closing. Button1 and closing show a warning about the chosen tooth-root
''' shape and then hide the form.
''' </summary>
Public Class Opções_invo

    Private Sub Opções_invo_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Reads vao1 again instead of relying on the change handlers, so Alinhape reflects the
        ' final selection even if no change event fired.
        If vao1.Checked Then
            Alinhape = 1
            MsgBox("Atenção: Esta opção elimina o alivio do pé do dente não deixando saída para retífica ou shaving.")
        Else
            Alinhape = 2
            MsgBox("Atenção: Esta opção aproxima a trocoide do pé do dente com uma usinagem reta alinhada com o centro da engrenagem.")
        End If

        Me.Visible = False
    End Sub

    Private Sub Opções_invo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Enabled = True

        Me.BackColor = fundocolor

        ' CheckedChanged only fires on a change, so without this the radio button's starting state
        ' would never reach RadiORlong.
        If Radialprime.Checked Then
            RadiORlong = 1
        Else
            RadiORlong = 2
        End If

    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub vao1_CheckedChanged(sender As Object, e As EventArgs) Handles vao1.CheckedChanged

        If vao1.Checked Then
            Alinhape = 1
        Else
            Alinhape = 2
        End If

    End Sub

    Private Sub vao2_CheckedChanged(sender As Object, e As EventArgs) Handles vao2.CheckedChanged

        ' Tests vao1, not vao2, so both handlers give the same value: with vao1 cleared the result
        ' is 2.
        If vao1.Checked Then
            Alinhape = 1
        Else
            Alinhape = 2
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If vao1.Checked Then
            Alinhape = 1
            MsgBox("Atenção: A opção de formato do pé escolhida elimina o alivio do pé do dente não deixando saída para retífica ou shaving")
        Else
            Alinhape = 2
            MsgBox("Atenção: A opção de formato do pé escolhida aproxima a trocoide do pé do dente com uma usinagem reta alinhada com o centro da engrenagem.")
        End If

        ' Hiding keeps the form instance and its selections alive for the next time it is shown.
        Me.Visible = False

    End Sub

    Private Sub GroupBox2_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Radialprime_CheckedChanged(sender As Object, e As EventArgs) Handles Radialprime.CheckedChanged
        ' Longeprime's handler is empty, so RadiORlong and the picture swap depend only on this
        ' handler: any state with Radialprime unchecked gives 2.
        If Radialprime.Checked Then
            PictureBox2.Visible = True
            PictureBox3.Visible = False


            RadiORlong = 1
        Else
            PictureBox2.Visible = False
            PictureBox3.Visible = True

            RadiORlong = 2
        End If
    End Sub

    Private Sub Longeprime_CheckedChanged(sender As Object, e As EventArgs) Handles Longeprime.CheckedChanged

    End Sub
End Class
