' Computes travel lengths for a gear part and then turns them into times, in two steps driven by
' two buttons. Button2 reads the geometry fields, works out an angle offset, a depth split and two
' travel values, and writes four results to TextBox11 through TextBox14. Button1 reads those four
' boxes back with its own inputs and shows the time in minutes, in seconds and as an h/min/s
' string. Changing an option or loading gear data paints the results red, hides Button1 and sets
' tempoinvalido to 2, so Button2 must run again first. A Button1 run paints the results blue and
' sets tempoinvalido to 1.
Imports System.Math

Partial Public Class Tempo_Caracol
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' With the DEMO serial, the handler only shows the licence message and no field changes,
        ' so Button1 stays as it was.
        If serial = "DEMO" Then
            MsgBox("Você precisa comprar a licença para usar essa função")
        Else
            ' CDbl and CInt throw if a box is empty or not numeric, and nothing here catches it.
            ' TextBox4 is read with CInt, so a fractional entry is rounded to a whole number, with
            ' ties going to even.
            Dim alpha, Beta, Mn, Dt, Si, D1, D2, d1c, d2c, N, R, R2, X, X2 As Double, dfidx As Integer, dfidx2, DT2, beta2 As Double
            Dt = CDbl(TextBox10.Text)

            Mn = CDbl(MnTCc.Text)
            alpha = CDbl(ZTCc.Text)
            Beta = CDbl(BetaTCc.Text)
            D1 = CDbl(TextBox17.Text)
            N = CDbl(DeTCc.Text)
            D2 = CDbl(DiTCc.Text)
            ' Si is half the gap between the DeTCc and DiTCc values. For example, 54 and 45 give
            ' Si = 4.5, which is also echoed to TextBox18.
            Si = (N - D2) / 2
            TextBox18.Text = Si
            dfidx = CInt(TextBox4.Text)

            beta2 = CDbl(AlfaTCc.Text)

            Dim x2min_1 As Double = CDbl(TextBox21.Text)
            Dim x2min_2 As Double = CDbl(TextBox22.Text)
            Dim x1min_1 As Double = CDbl(TextBox23.Text)
            Dim x1min_2 As Double = CDbl(TextBox24.Text)

            R = Mn * PI
            R2 = D1 - 2.334 * Mn


            ' (Mn*PI*dfidx)/(R2*PI) reduces to Mn*dfidx/R2, and the result is converted from
            ' radians to degrees. For example, Mn = 2, D1 = 50 and dfidx = 1 give R2 = 45.332, a
            ' ratio of 0.04412 and d1c ≈ 2.526°.
            d1c = Atan(R * dfidx / (R2 * PI)) * 180 / PI

            ' With CheckBox1 set, the depth Si is split into two passes of Si − Dt and Dt. For
            ' example, Si = 4.5 and Dt = 0.5 give 4.0 and 0.5. Otherwise both passes use the full
            ' Si, and GroupBox5 is shown only for the split case.
            If CheckBox1.Checked = True Then
                dfidx2 = Si - Dt
                DT2 = Si - dfidx2
                GroupBox5.Visible = True
            Else
                dfidx2 = Si
                DT2 = Si
                GroupBox5.Visible = False
            End If


            TextBox9.Text = dfidx2
            Dim unknownvalue As Double
            ' The same formula is applied to each pass depth. With Beta = 0 the cosine term is 1,
            ' and it reduces to sqrt(depth*(D1 − depth)): D1 = 50 and depth 4.5 give sqrt(204.75)
            ' ≈ 14.31. If the bracket goes negative, Math.Sqrt returns NaN, and that NaN flows
            ' into the outputs.
            X = Math.Sqrt(dfidx2 * ((D1 + N - dfidx2) / (Math.Cos(Beta * PI / 180) ^ 2) - N))

            X2 = Math.Sqrt(DT2 * ((D1 + N - DT2) / (Math.Cos(Beta * PI / 180) ^ 2) - N))

            ' Unless CheckBox2 is checked, the second pass reuses the first pass's travel, even
            ' when the depths differ.
            If CheckBox2.Checked = False Then
                X2 = X
            End If
            ' The two blocks together add d1c when exactly one of RadioButton1 and RadioButton11
            ' is checked, and subtract it when both or neither are checked.
            If RadioButton1.Checked = False Then

                If RadioButton11.Checked = False Then

                    unknownvalue = Beta - d1c
                Else

                    unknownvalue = Beta + d1c
                End If
            End If
            If RadioButton1.Checked = True Then

                If RadioButton11.Checked = False Then

                    unknownvalue = Beta + d1c
                Else

                    unknownvalue = Beta - d1c
                End If
            End If
            ' A zero helix angle overrides the sign choice above with d1c alone, and hides the
            ' direction buttons because the choice no longer matters.
            If Beta = 0 Then
                unknownvalue = d1c
                RadioButton1.Visible = False
                RadioButton2.Visible = False
            Else
                RadioButton1.Visible = True
                RadioButton2.Visible = True
            End If

            Dim Lca_1 As Double

            ' Mn*cos(Beta)*tan(angle)/tan(AlfaTCc angle), with all angles in degrees. For example,
            ' Mn = 2, Beta = 0, angle 2.526° and 20° give 2*0.04412/0.36397 ≈ 0.242.
            Lca_1 = Mn * Cos(Beta * PI / 180) * Tan(unknownvalue * PI / 180) / Tan(beta2 * PI / 180)

            Dim Lca2min_1 As Double

            ' The second pass gets the same value as the first; only the added allowance differs.
            Lca2min_1 = Lca_1
            ' Each result is a computed value plus its allowance box, rounded to two decimals.
            ' Button1 reads exactly these four boxes back, so their pairing matters: TextBox11
            ' with TextBox12 for the first pass, and TextBox14 with TextBox13 for the second.
            TextBox11.Text = FormatNumber(X + x2min_1, 2)

            TextBox14.Text = FormatNumber(X2 + x2min_2, 2)

            TextBox12.Text = FormatNumber(Lca_1 + x1min_1, 2)

            TextBox13.Text = FormatNumber(Lca2min_1 + x1min_2, 2)


            ' This makes Button1 usable again after any option handler has hidden it.
            Button1.Enabled = True
            Button1.Visible = True
            Button1.Focus()
            Tempo_valida_1()

            ' Old time results are cleared so that no time from the previous geometry stays on
            ' screen.
            M1p.Text = ""
            M2p.Text = ""
            Mt.Text = ""

            S1p.Text = ""
            S2p.Text = ""
            St.Text = ""


            HMS1p.Text = ""
            HMS2p.Text = ""
            HMSt.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Adds the allowance-adjusted travels from Button2 to Fs for each pass, scales each sum by Zc
    ''' over a product of three inputs, and shows the result in several time formats. It assumes
    ''' Button2 has already filled TextBox11 to TextBox14.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Fs, Zc, Alpha, Beta, Mn, Rc, Bc, D1, D2 As Double
        Fs = CDbl(TextBox2.Text)

        Zc = CDbl(ZTCc.Text)
        Mn = CDbl(TextBox3.Text)
        Rc = CDbl(TextBox15.Text)
        ' Beta here is read from TextBox4, the same box that Button2 reads as the integer dfidx.
        Beta = CDbl(TextBox4.Text)
        D1 = CDbl(TextBox5.Text)
        D2 = CDbl(TextBox16.Text)


        Dim V1, V2, v1p, v2p, Vt As Double
        Dim X1, X2, X1p1, X1p2 As Double

        X1 = CDbl(TextBox11.Text)
        X1p1 = CDbl(TextBox14.Text)

        X2 = CDbl(TextBox12.Text)
        X1p2 = CDbl(TextBox13.Text)

        v1p = Fs + X1 + X2
        v2p = Fs + X1p1 + X1p2

        ' Double division means a zero in any factor of the denominator yields Infinity or NaN
        ' instead of an exception.
        V1 = Zc * v1p / (Mn * Beta * D1)
        V2 = Zc * v2p / (Rc * Beta * D2)
        ' Without the split-depth option there is no second pass, so its time is forced to zero,
        ' and the total equals the first pass.
        If CheckBox1.Checked = False Then
            V2 = 0
        End If

        Vt = V1 + V2

        M1p.Text = FormatNumber(V1, 2)
        M2p.Text = FormatNumber(V2, 2)
        Mt.Text = FormatNumber(Vt, 2)

        ' The values are treated as minutes, so multiplying by 60 gives whole seconds.
        S1p.Text = FormatNumber(V1 * 60, 0)
        S2p.Text = FormatNumber(V2 * 60, 0)
        St.Text = FormatNumber(Vt * 60, 0)

        ' Fix truncates toward zero. For example, V1 = 75.5 gives hours Fix(1.258) = 1, minutes
        ' Fix(75.5 − 60) = 15 and seconds Fix(4530 − 3600 − 900) = 30, which displays as "1h 15min
        ' 30seg".
        Dim hora_1p As Single = Fix(V1 / 60)
        Dim minuto_1p As Single = Fix(V1 - 60 * hora_1p)
        Dim segundo_1p As Single = Fix(V1 * 60 - 3600 * hora_1p - 60 * minuto_1p)

        Dim hora_2p As Single = Fix(V2 / 60)
        Dim minuto_2p As Single = Fix(V2 - 60 * hora_2p)
        Dim segundo_2p As Single = Fix(V2 * 60 - 3600 * hora_2p - 60 * minuto_2p)

        Dim hora_tp As Single = Fix(Vt / 60)
        Dim minuto_tp As Single = Fix(Vt - 60 * hora_tp)
        Dim segundo_tp As Single = Fix(Vt * 60 - 3600 * hora_tp - 60 * minuto_tp)


        Dim HMS1 As String = hora_1p & "h " & minuto_1p & "min " & segundo_1p & "seg"
        Dim HMS2 As String = hora_2p & "h " & minuto_2p & "min " & segundo_2p & "seg"
        Dim HMSt1 As String = hora_tp & "h " & minuto_tp & "min " & segundo_tp & "seg"

        HMS1p.Text = HMS1
        HMS2p.Text = HMS2
        HMSt.Text = HMSt1

        ' Blue marks results that match the current inputs; the option handlers turn them red when
        ' they go stale.
        M1p.ForeColor = Color.Blue
        M2p.ForeColor = Color.Blue
        Mt.ForeColor = Color.Blue

        S1p.ForeColor = Color.Blue
        S2p.ForeColor = Color.Blue
        St.ForeColor = Color.Blue


        HMS1p.ForeColor = Color.Blue
        HMS2p.ForeColor = Color.Blue
        HMSt.ForeColor = Color.Blue
        ' The value 1 is the state for a completed time calculation, against the 2 that the option
        ' handlers set.
        tempoinvalido = 1

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ajuda_caracol.Show()
    End Sub
    ''' <summary>
    ''' Points the save dialog at the shared folder and file name, and puts the path built from
    ''' caminho and nomesf in the title. It then applies the shared background colour and text
    ''' colour to each listed label, group box and option control.
    ''' </summary>
    Private Sub Tempo_Caracol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveFileDialog4.FileName = caminhoTempo & nomeTempo
        SaveFileDialog4.InitialDirectory = caminhoTempo
        Me.Text = caminho & nomesf & ".TXT"

        Me.BackColor = fundocolor
        Label20.ForeColor = Textocolor
        GroupBox6.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor
        RadioButton3.ForeColor = Textocolor
        RadioButton4.ForeColor = Textocolor
        RadioButton5.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label1.ForeColor = Textocolor
        Label22.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label19.ForeColor = Textocolor
        Label27.ForeColor = Textocolor
        Label18.ForeColor = Textocolor
        GroupBox7.ForeColor = Textocolor
        RadioButton1.ForeColor = Textocolor
        RadioButton2.ForeColor = Textocolor
        GroupBox3.ForeColor = Textocolor
        Label17.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        RadioButton11.ForeColor = Textocolor
        RadioButton12.ForeColor = Textocolor
        GroupBox1.ForeColor = Textocolor
        CheckBox1.ForeColor = Textocolor
        CheckBox2.ForeColor = Textocolor
        GroupBox4.ForeColor = Textocolor
        Label9.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label23.ForeColor = Textocolor
        Label11.ForeColor = Textocolor
        Label12.ForeColor = Textocolor
        Label25.ForeColor = Textocolor
        GroupBox5.ForeColor = Textocolor
        Label10.ForeColor = Textocolor
        Label15.ForeColor = Textocolor
        Label16.ForeColor = Textocolor
        Label24.ForeColor = Textocolor
        Label14.ForeColor = Textocolor
        Label13.ForeColor = Textocolor
        Label26.ForeColor = Textocolor
        GroupBox8.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label28.ForeColor = Textocolor
        Label29.ForeColor = Textocolor
        Label30.ForeColor = Textocolor
        Label31.ForeColor = Textocolor
        Label32.ForeColor = Textocolor
    End Sub


    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label22.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when RadioButton1 gains its check and when it loses it. Either way
    ''' the sign used for d1c changes, so the dependent results and times are marked stale and
    ''' Button1 is hidden until Button2 runs again.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TextBox9.ForeColor = Color.Red
        TextBox11.ForeColor = Color.Red
        TextBox12.ForeColor = Color.Red
        TextBox10.ForeColor = Color.Red
        TextBox14.ForeColor = Color.Red
        TextBox13.ForeColor = Color.Red

        M1p.ForeColor = Color.Red
        M2p.ForeColor = Color.Red
        Mt.ForeColor = Color.Red

        S1p.ForeColor = Color.Red
        S2p.ForeColor = Color.Red
        St.ForeColor = Color.Red

        HMS1p.ForeColor = Color.Red
        HMS2p.ForeColor = Color.Red
        HMSt.ForeColor = Color.Red
        Button1.Visible = False
        tempoinvalido = 2

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' Keeps GroupBox5's visibility in step with the split-depth option, as Button2 does, and
    ''' invalidates every result because both the depths and the second-pass time depend on it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked = True Then
            GroupBox5.Visible = True
        Else
            GroupBox5.Visible = False
        End If

        TextBox9.ForeColor = Color.Red
        TextBox11.ForeColor = Color.Red
        TextBox12.ForeColor = Color.Red
        TextBox10.ForeColor = Color.Red
        TextBox14.ForeColor = Color.Red
        TextBox13.ForeColor = Color.Red

        M1p.ForeColor = Color.Red
        M2p.ForeColor = Color.Red
        Mt.ForeColor = Color.Red

        S1p.ForeColor = Color.Red
        S2p.ForeColor = Color.Red
        St.ForeColor = Color.Red

        HMS1p.ForeColor = Color.Red
        HMS2p.ForeColor = Color.Red
        HMSt.ForeColor = Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub

    ''' <summary>
    ''' Of the travel boxes, only TextBox14 is marked red, because CheckBox2 affects only the
    ''' second-pass travel; all the time fields are marked red as well.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        TextBox14.ForeColor = Color.Red

        M1p.ForeColor = Color.Red
        M2p.ForeColor = Color.Red
        Mt.ForeColor = Color.Red

        S1p.ForeColor = Color.Red
        S2p.ForeColor = Color.Red
        St.ForeColor = Color.Red

        HMS1p.ForeColor = Color.Red
        HMS2p.ForeColor = Color.Red
        HMSt.ForeColor = Color.Red
        Button1.Visible = False
        tempoinvalido = 2
    End Sub

    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    ''' <summary>
    ''' Fills the geometry fields from the first gear's values. If the DE1c field on Folha1 is "0"
    ''' or empty, the handler warns and moves the selection to RadioButton5 instead. That selection
    ''' change fires this handler again with Checked False, which does nothing.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            If Folha1.DE1c.Text = "0" Or Folha1.DE1c.Text = "" Then
                MsgBox("Engrenagem não calculada")
                RadioButton5.Checked = True
            Else
                ' Mn, Z1, Alfa, Beta, DE1 and DI1 are not locals of this form's handlers. They are
                ' values in a wider scope, formatted here to casa decimal places.
                MnTCc.Text = FormatNumber(Mn, casa)
                ZTCc.Text = FormatNumber(Z1, casa)
                AlfaTCc.Text = FormatNumber(Alfa, casa)
                BetaTCc.Text = FormatNumber(Beta, casa)
                DeTCc.Text = FormatNumber(DE1, casa)
                DiTCc.Text = FormatNumber(DI1, casa)

                MnTCc.ForeColor = Color.Blue
                ZTCc.ForeColor = Color.Blue
                AlfaTCc.ForeColor = Color.Blue
                BetaTCc.ForeColor = Color.Blue
                DeTCc.ForeColor = Color.Blue
                DiTCc.ForeColor = Color.Blue

                ' The fields are locked so that the copied gear data cannot be edited by hand
                ' while this source is selected.
                MnTCc.ReadOnly = True
                ZTCc.ReadOnly = True
                AlfaTCc.ReadOnly = True
                BetaTCc.ReadOnly = True
                DeTCc.ReadOnly = True
                DiTCc.ReadOnly = True

                ' Here Beta is the wider-scope value, not the text box. The direction buttons are
                ' shown only for a nonzero helix angle, as in Button2.
                If Beta = 0 Then
                    RadioButton1.Visible = False
                    RadioButton2.Visible = False
                Else
                    RadioButton1.Visible = True
                    RadioButton2.Visible = True
                End If

                ' New geometry invalidates everything downstream, including the TextBox18
                ' half-gap, so all of it goes red and Button1 is hidden.
                TextBox18.ForeColor = Color.Red
                TextBox9.ForeColor = Color.Red
                TextBox11.ForeColor = Color.Red
                TextBox12.ForeColor = Color.Red
                TextBox10.ForeColor = Color.Red
                TextBox14.ForeColor = Color.Red
                TextBox13.ForeColor = Color.Red

                M1p.ForeColor = Color.Red
                M2p.ForeColor = Color.Red
                Mt.ForeColor = Color.Red

                S1p.ForeColor = Color.Red
                S2p.ForeColor = Color.Red
                St.ForeColor = Color.Red

                HMS1p.ForeColor = Color.Red
                HMS2p.ForeColor = Color.Red
                HMSt.ForeColor = Color.Red
                Button1.Visible = False
                tempoinvalido = 2
            End If

        End If
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton3 for the second gear: it checks the DE2c field on Folha1 and copies Z2,
    ''' DE2 and DI2, with Mn, Alfa, Beta and the locking unchanged.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            If Folha1.DE2c.Text = "0" Or Folha1.DE2c.Text = "" Then
                MsgBox("Engrenagem não calculada")
                RadioButton5.Checked = True
            Else
                MnTCc.Text = FormatNumber(Mn, casa)
                ZTCc.Text = FormatNumber(Z2, casa)
                AlfaTCc.Text = FormatNumber(Alfa, casa)
                BetaTCc.Text = FormatNumber(Beta, casa)
                DeTCc.Text = FormatNumber(DE2, casa)
                DiTCc.Text = FormatNumber(DI2, casa)

                MnTCc.ForeColor = Color.Blue
                ZTCc.ForeColor = Color.Blue
                AlfaTCc.ForeColor = Color.Blue
                BetaTCc.ForeColor = Color.Blue
                DeTCc.ForeColor = Color.Blue
                DiTCc.ForeColor = Color.Blue

                MnTCc.ReadOnly = True
                ZTCc.ReadOnly = True
                AlfaTCc.ReadOnly = True
                BetaTCc.ReadOnly = True
                DeTCc.ReadOnly = True
                DiTCc.ReadOnly = True

                If Beta = 0 Then
                    RadioButton1.Visible = False
                    RadioButton2.Visible = False
                Else
                    RadioButton1.Visible = True
                    RadioButton2.Visible = True
                End If

                TextBox18.ForeColor = Color.Red
                TextBox9.ForeColor = Color.Red
                TextBox11.ForeColor = Color.Red
                TextBox12.ForeColor = Color.Red
                TextBox10.ForeColor = Color.Red
                TextBox14.ForeColor = Color.Red
                TextBox13.ForeColor = Color.Red

                M1p.ForeColor = Color.Red
                M2p.ForeColor = Color.Red
                Mt.ForeColor = Color.Red

                S1p.ForeColor = Color.Red
                S2p.ForeColor = Color.Red
                St.ForeColor = Color.Red

                HMS1p.ForeColor = Color.Red
                HMS2p.ForeColor = Color.Red
                HMSt.ForeColor = Color.Red
                Button1.Visible = False
                tempoinvalido = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Declaring these WithEvents lets handlers attach to them through Handles clauses.
    ''' </summary>
    Friend WithEvents SalvarEstudoComoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PageSetupDialog4 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog4 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog4 As System.Windows.Forms.PrintPreviewDialog
End Class
