' Windows Forms screen for sizing a worm (sem fim) and worm wheel (coroa) pair from a tooth ratio,
' number of starts, worm pitch diameter, pressure angle, centre distance and a target normal
' module. Button3 runs the main calculation: it steps the centre distance until the computed
' normal module matches the one typed, then writes results back into the boxes and log. Other
' buttons suggest worm diameters, list pressure angles, or open the diameters for manual editing
' (Button5) or recompute them by formula (Button6). The handlers share variables such as
' Primcalcsf, PrimeSF, textoSFinvalido and the *_sf values. Input TextChanged handlers paint
' dependent result boxes red to mark them stale.
Partial Public Class Sem_fim_e_Coroa
    Inherits System.Windows.Forms.Form

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The shared recomendado_sf buffer is cleared first because other handlers also build
        ' their message in it.
        recomendado_sf = ""
        recomendado_sf = recomendado_sf + "Ângulos de pressão normalizados." + Environment.NewLine
        recomendado_sf = recomendado_sf + "14,5" + Environment.NewLine
        recomendado_sf = recomendado_sf + "17.5" + Environment.NewLine
        recomendado_sf = recomendado_sf + "20" + Environment.NewLine
        recomendado_sf = recomendado_sf + "22.5" + Environment.NewLine
        recomendado_sf = recomendado_sf + "25" + Environment.NewLine
        recomendado_sf = recomendado_sf + "27.5" + Environment.NewLine
        recomendado_sf = recomendado_sf + "30" + Environment.NewLine
        MsgBox(recomendado_sf)
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        recomendado_sf = ""
        EC_sf = ECc.Text
        ' Suggested worm pitch diameter range from the centre distance: with EC = 100 mm,
        ' 100^0.875 ≈ 56.23, giving a maximum ≈ 52.55 mm (÷1.07) and a minimum ≈ 28.12 mm (÷2).
        DPSFmax_sf = (EC_sf ^ 0.875) / 1.07 'em mm
        DPSFmin_sf = (EC_sf ^ 0.875) / 2

        recomendado_sf = recomendado_sf + "Diâm. primitivo do Sem fim: " + Environment.NewLine
        recomendado_sf = recomendado_sf & "Diâm. mínimo = " & DPSFmin_sf & Environment.NewLine
        recomendado_sf = recomendado_sf & "Diâm. máximo = " & DPSFmax_sf & Environment.NewLine
        MsgBox(recomendado_sf)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The calculation is refused in DEMO mode; nothing on the form changes.
        If (serial = "DEMO") Then
            MsgBox("Você precisa comprar a licença para usar essa função")
        Else
            ' MnornalSF is set to 2 here, but the write to Mnc.Text near the end raises
            ' Mnc_TextChanged, which sets it back to 1 whenever the formatted text differs from
            ' what was typed.
            MnornalSF = 2
            XCOROAC.Text = 0
            ProgressBar1.Visible = True
            'Ajuste
            Saida_sf = ""
            recomendado_sf = ""

            Dim Mnorm As Double
            Dim zSF As Double
            Dim Nentradas As Double
            Dim zCO As Double
            Dim DPSF_ As Double
            Dim Alfa_SF As Double
            Dim DPCO As Double
            Dim betaCO As Double
            Dim AlfaSF_rad As Double
            Dim Mnc_d As Double
            Dim DMCO As Double
            Dim DPCO_ As Double
            Dim DECO_ As Double
            Dim DICO_ As Double
            Dim Passo As Double
            Dim passoSF_ As Double
            Dim EC_ As Double
            Dim Beta As Double
            Dim Betaconvert As Double
            Dim Mf_ As Double

            ' Text boxes are converted to Double by Visual Basic's implicit conversion, so
            ' non-numeric input raises an exception before any result is changed.
            zSF = Relacaoc.Text  ''Input
            Nentradas = Nentradasc.Text ''Input
            DPSF_ = DPSFc.Text ''Input
            ' Wheel tooth count is starts times ratio, e.g. 2 starts × 20 = 40 teeth.
            zCO = Nentradas * zSF ''Numero dentes coroa
            Alfa_SF = Alfac.Text  ''Ângulo de pressão
            EC_ = ECc.Text ''Input, distância entre centros em milimetro

            ' The pressure angle is converted to radians but is not used by the search below.
            AlfaSF_rad = Alfa_SF * Math.PI / 180

            Mnc_d = Mnc.Text
            ' The step sign is chosen by comparing the target module with Mn_sf, so the centre
            ' distance moves down when the target is smaller and up otherwise, 0.0001 mm per try.
            If (Mnc_d < Mn_sf) Then
                Mnorm = -0.0001
            Else
                Mnorm = 0.0001
            End If
            Dim A As Integer
            ' Each pass recomputes the geometry from the current centre distance. Example with EC
            ' = 100, DPSF = 40, zCO = 40, 2 starts: DMCO = (100 − 20)·2 = 160, Passo = 160π/40 ≈
            ' 12.566, passoSF_ = 4, DPCO_ = 48, DICO_ = 30, Beta = atan(0.2) ≈ 11.31°, Mf_ =
            ' 4·cos(Beta) ≈ 3.922.
            For A = 1 To 100000
                DMCO = (EC_ - DPSF_ / 2) * 2
                Passo = (DMCO * Math.PI) / zCO
                passoSF_ = Passo / Math.PI
                DPCO_ = DPSF_ + 2 * passoSF_
                DICO_ = DPSF_ - 2 * (1.25 * passoSF_)
                Beta = Math.Atan((Passo * Nentradas / (DPSF_ * Math.PI))) 'em radiano.
                Betaconvert = Beta * 180 / Math.PI ''converte para graus.
                Mf_ = passoSF_ * Math.Cos(Beta)
                ' The square root of the square is the absolute difference, so the loop stops once
                ' the computed module is within 0.00001 of the target. With 100000 tries of 0.0001
                ' mm, the search can move the centre distance at most 10 mm from its start.
                If (Math.Sqrt((Mf_ - Mnc_d) ^ 2) < 0.00001) Then Exit For
                ' The centre distance is advanced only after the check, so the values that matched
                ' are the ones kept and reported.
                EC_ = EC_ + Mnorm
                ProgressBar1.Value = A
            Next

            ' Exit For leaves A at the matching try (1 to 100000); running out of tries leaves A
            ' at 100001, which is how failure is detected.
            If (A > 100000) Then
                MsgBox("Módulo não alcançado. Tente um valor mais próximo.")
                ' Raises Button1's Click as if the user pressed it, then hides the progress bar
                ' and leaves without touching the result boxes.
                InvokeOnClick(Button1, e)
                ProgressBar1.Value = 0
                ProgressBar1.Visible = False
                Exit Sub
            Else
                ' transpsf1 keeps the number of tries for use outside this handler.
                transpsf1 = A
                MsgBox("Módulo alcançado depois de " & transpsf1 & " tentativas.")
            End If

            ' Writing ECc.Text and Mnc.Text raises their TextChanged handlers, which repaint boxes
            ' red, set PrimeSF to 1 and disable Button6 before the lines below run.
            Mfc.Text = FormatNumber(passoSF_, 4)
            Passoc.Text = FormatNumber(Passo, 4)
            ECc.Text = FormatNumber(EC_, 4)
            Mnc.Text = FormatNumber(Mf_, 4)


            Saida_sf = Saida_sf + "Numero dentes coroa = " & zCO & Environment.NewLine
            Saida_sf = Saida_sf + "Diâmetro primitivo da coroa = " & DMCO & Environment.NewLine
            Saida_sf = Saida_sf + "Diâmetro externo do sem fim = " & DPCO_ & Environment.NewLine
            Saida_sf = Saida_sf + "Diâmetro interno do sem fim = " & DICO_ & Environment.NewLine
            Saida_sf = Saida_sf + "Passo = " & Passo & Environment.NewLine
            Saida_sf = Saida_sf + "Ângulo de hélice da coroa = " & Betaconvert & Environment.NewLine
            Saida_sf = Saida_sf + "Módulo normal = " & Mf_ & Environment.NewLine

            log.Text = Saida_sf
            ' Red marks the dependent boxes as not yet recomputed from the new centre distance.
            DESFc.ForeColor = Color.Red
            DISFc.ForeColor = Color.Red
            PASSOSFc.ForeColor = Color.Red
            PASSOCOc.ForeColor = Color.Red
            ZCOROAc.ForeColor = Color.Red
            DPCOROAc.ForeColor = Color.Red
            BETACOROAc.ForeColor = Color.Red
            ECc.ForeColor = Color.Red
            DECOc.ForeColor = Color.Red
            DICOc.ForeColor = Color.Red
            EFSFc.ForeColor = Color.Red
            F1SFC.ForeColor = Color.Red
            F2SFC.ForeColor = Color.Red

            ' Leaving manual-edit mode stops the diameter TextChanged handlers from copying box
            ' text into the shared variables.
            Primcalcsf = 0
            Button1.Visible = True
            ProgressBar1.Visible = False
            Button1.ForeColor = Color.Red
            Button1.Enabled = True
            ' Button6 stays disabled after a new search; Button1 is the next step offered.
            Button6.ForeColor = Color.Gray
            Button6.Enabled = False
        End If

    End Sub

    Private Sub Sem_fim_e_Coroa_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.BackColor = fundocolor
        Primcalcsf = 0

        ' Dialogs and the window title start from the current folder and file name kept in
        ' caminhosf and nomesf.
        SaveFileDialog3.FileName = caminhosf & nomesf
        SaveFileDialog3.InitialDirectory = caminhosf
        OpenFileDialog3.InitialDirectory = caminhosf
        Me.Text = caminhosf & nomesf & ".sfcrdt"
        PrimeSF = 1
        Button1.ForeColor = Color.Black
        ' File.CreateText creates or truncates Matrix_SFCO.txt in caminhosf, and the Using block
        ' closes it at once, leaving an empty file each time the form opens.
        Using _File As System.IO.TextWriter = System.IO.File.CreateText(caminhosf & "Matrix_SFCO.txt")
        End Using

        Label11.ForeColor = Textocolor
        Label1.ForeColor = Textocolor
        Label2.ForeColor = Textocolor
        Label3.ForeColor = Textocolor
        Label4.ForeColor = Textocolor
        Label5.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label29.ForeColor = Textocolor
        Label6.ForeColor = Textocolor
        Label7.ForeColor = Textocolor
        Label10.ForeColor = Textocolor
        Label18.ForeColor = Textocolor
        GroupBox2.ForeColor = Textocolor
        GroupBox5.ForeColor = Textocolor
        GroupBox7.ForeColor = Textocolor
        RadioButton1.ForeColor = Textocolor
        RadioButton2.ForeColor = Textocolor
        GroupBox3.ForeColor = Textocolor
        Label13.ForeColor = Textocolor
        Label14.ForeColor = Textocolor
        Label30.ForeColor = Textocolor
        Label17.ForeColor = Textocolor
        Label12.ForeColor = Textocolor
        Label32.ForeColor = Textocolor
        Label31.ForeColor = Textocolor
        Label25.ForeColor = Textocolor
        Label24.ForeColor = Textocolor
        GroupBox4.ForeColor = Textocolor
        Label23.ForeColor = Textocolor
        Label37.ForeColor = Textocolor
        Label21.ForeColor = Textocolor
        Label22.ForeColor = Textocolor
        Label20.ForeColor = Textocolor
        Label19.ForeColor = Textocolor
        Label8.ForeColor = Textocolor
        Label27.ForeColor = Textocolor
        Label26.ForeColor = Textocolor
        Label28.ForeColor = Textocolor
        Label33.ForeColor = Textocolor
        Label36.ForeColor = Textocolor
        GroupBox1.ForeColor = Textocolor
        Label9.ForeColor = Textocolor
        GroupBox8.ForeColor = Textocolor
        analisegeoSF.ForeColor = Textocolor
        LOGinicioSF.ForeColor = Textocolor
        GroupBox6.ForeColor = Textocolor
        Label39.ForeColor = Textocolor
        Label40.ForeColor = Textocolor
        Label41.ForeColor = Textocolor
        Label42.ForeColor = Textocolor
        Label43.ForeColor = Textocolor
        Label44.ForeColor = Textocolor
        Label45.ForeColor = Textocolor

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Mnc_TextChanged(sender As Object, e As EventArgs) Handles Mnc.TextChanged
        ' Changing the target module sets MnornalSF to 1 and marks the geometry boxes stale. It
        ' also enables XCOROAC so that value can be entered again.
        MnornalSF = 1
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        XCOROAC.ForeColor = Color.Red
        XCOROAC.Enabled = True
    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub
    Private Sub Sem_fim_e_Coroa_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Manual-edit mode is reset so a reopened form starts with edits not copied into the
        ' shared variables.
        Primcalcsf = 0
        ' Once a file was saved or opened elsewhere, caminhosf holds no Matrix_SFCO.txt until a
        ' calculation writes one there.
        If My.Computer.FileSystem.FileExists(caminhosf & "Matrix_SFCO.txt") Then My.Computer.FileSystem.DeleteFile(caminhosf & "Matrix_SFCO.txt")
        ' PrevSFCO is set to 1 on every close.
        PrevSFCO = 1
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click

        ' Unlocks the five diameter boxes for manual editing and paints them black to show they
        ' now hold user values.
        DESFc.ReadOnly = False
        DISFc.ReadOnly = False
        DECOc.ReadOnly = False
        DICOc.ReadOnly = False
        DMCc.ReadOnly = False

        DESFc.ForeColor = Color.Black
        DISFc.ForeColor = Color.Black
        DECOc.ForeColor = Color.Black
        DICOc.ForeColor = Color.Black
        DMCc.ForeColor = Color.Black

        Button1.ForeColor = Color.Red
        Button1.Enabled = True

        ' The current box texts are copied to transp24–transp27 and the shared diameter variables
        ' before Primcalcsf becomes 1, so later edits are tracked from these values.
        transp24 = DESFc.Text
        transp25 = DISFc.Text
        transp26 = DECOc.Text
        transp27 = DICOc.Text
        Primcalcsf = 1
        DESF_sf = DESFc.Text
        DISF_sf = DISFc.Text
        DECO = DECOc.Text
        DICO = DICOc.Text
        DMC = DMCc.Text
        ' AjusteCTRL and textoSFinvalido are both set to 2 when manual editing starts.
        AjusteCTRL = 2
        textoSFinvalido = 2
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Primcalcsf goes to 0 before the boxes are written, so the diameter TextChanged handlers
        ' skip. The Double results stay in the variables instead of being re-read from rounded
        ' text.
        Primcalcsf = 0
        ' Worm tip and root diameters from pitch diameter and module: with DPSF = 40 and Mf = 4,
        ' DESF = 48 and DISF = 40 − 10 = 30.
        DESF_sf = DPSF_sf + 2 * Mf_sf
        DISF_sf = DPSF_sf - 2 * (1.25 * Mf_sf)
        ' Wheel outside diameter uses MDEFEXT as the addendum, while root diameter uses 2.5
        ' modules below the pitch diameter; the largest diameter adds one more module to the
        ' outside diameter.
        DECO = DPc_sf + 2 * MDEFEXT
        DICO = DPc_sf - 2.5 * Mf_sf
        DMC = DECO + Mf_sf

        DESFc.Text = DESF_sf
        DISFc.Text = DISF_sf
        DECOc.Text = DECO
        DICOc.Text = DICO
        DMCc.Text = DMC
        ' FormatNumber rounds to casa decimals with TriState.False for digit grouping, so the
        ' boxes get no thousands separators.
        DESFc.Text = FormatNumber(DESFc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        DISFc.Text = FormatNumber(DISFc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        DECOc.Text = FormatNumber(DECOc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        DICOc.Text = FormatNumber(DICOc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        DMCc.Text = FormatNumber(DMCc.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)

        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        ' Focus moves to Button1 as the next step after recomputing the diameters.
        Button1.Focus()
    End Sub

    Private Sub DESFc_TextChanged(sender As Object, e As EventArgs) Handles DESFc.TextChanged
        ' Only in manual-edit mode (Primcalcsf = 1) is the typed tip diameter copied to DESF_sf,
        ' and F2SFC is marked stale.
        If (Primcalcsf = 1) Then
            F2SFC.ForeColor = Color.Red
            DESF_sf = DESFc.Text
        End If
    End Sub

    Private Sub DISFc_TextChanged(sender As Object, e As EventArgs) Handles DISFc.TextChanged
        ' In manual-edit mode the worm root diameter edit is copied to DISF_sf and F1SFC is marked
        ' stale.
        If (Primcalcsf = 1) Then
            F1SFC.ForeColor = Color.Red
            DISF_sf = DISFc.Text
        End If
    End Sub

    Private Sub DECOc_TextChanged(sender As Object, e As EventArgs) Handles DECOc.TextChanged
        ' In manual-edit mode the wheel outside diameter edit is copied to DECO and F1SFC is
        ' marked stale.
        If (Primcalcsf = 1) Then
            F1SFC.ForeColor = Color.Red
            DECO = DECOc.Text
        End If
    End Sub

    Private Sub DPCOROAc_TextChanged(sender As Object, e As EventArgs) Handles DPCOROAc.TextChanged

    End Sub

    Private Sub DICOc_TextChanged(sender As Object, e As EventArgs) Handles DICOc.TextChanged
        ' In manual-edit mode the wheel root diameter edit is copied to DICO and F2SFC is marked
        ' stale.
        If (Primcalcsf = 1) Then
            F2SFC.ForeColor = Color.Red
            DICO = DICOc.Text
        End If
    End Sub

    Private Sub Relacaoc_TextChanged(sender As Object, e As EventArgs) Handles Relacaoc.TextChanged
        ' A new ratio makes every derived box stale, so they are all painted red.
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        ' Button1 is always enabled, but it turns red only when PrimeSF was 2. PrimeSF is then
        ' reset to 1, so repeated edits leave it black.
        Button1.Enabled = True
        If (PrimeSF = 2) Then
            Button1.ForeColor = Color.Red
        End If
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        PrimeSF = 1
        ' textoSFinvalido = 2 is set by every input change, as in Button5.
        textoSFinvalido = 2
    End Sub

    ''' <summary>
    ''' Unlike the other input handlers, a centre distance change always paints Button1 red. It also
    ''' fires when Button3 writes the adjusted distance back.
    ''' </summary>
    Private Sub ECc_TextChanged(sender As Object, e As EventArgs) Handles ECc.TextChanged
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        PrimeSF = 1
        Button1.Enabled = True
        Button1.ForeColor = Color.Red
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        textoSFinvalido = 2
    End Sub

    ''' <summary>
    ''' Changing the number of starts makes the same set of derived boxes stale as a ratio change,
    ''' with the same Button1 and PrimeSF handling.
    ''' </summary>
    Private Sub Nentradasc_TextChanged(sender As Object, e As EventArgs) Handles Nentradasc.TextChanged
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        Button1.Enabled = True
        If (PrimeSF = 2) Then
            Button1.ForeColor = Color.Red
        End If
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        PrimeSF = 1
        textoSFinvalido = 2
    End Sub

    ''' <summary>
    ''' A pressure angle change is treated like any other input change: results are marked stale,
    ''' and Button6 is disabled until a new calculation.
    ''' </summary>
    Private Sub Alfac_TextChanged(sender As Object, e As EventArgs) Handles Alfac.TextChanged
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        Button1.Enabled = True
        If (PrimeSF = 2) Then
            Button1.ForeColor = Color.Red
        End If
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        PrimeSF = 1
        textoSFinvalido = 2
    End Sub

    ''' <summary>
    ''' A new worm pitch diameter invalidates the same results and resets PrimeSF to 1 and
    ''' textoSFinvalido to 2.
    ''' </summary>
    Private Sub DPSFc_TextChanged(sender As Object, e As EventArgs) Handles DPSFc.TextChanged
        DESFc.ForeColor = Color.Red
        DISFc.ForeColor = Color.Red
        PASSOSFNC.ForeColor = Color.Red
        PASSOSFc.ForeColor = Color.Red
        EFSFc.ForeColor = Color.Red
        AXAP2c.ForeColor = Color.Red
        CUSFc.ForeColor = Color.Red
        F1SFC.ForeColor = Color.Red
        F2SFC.ForeColor = Color.Red
        Passoc.ForeColor = Color.Red
        Mfc.ForeColor = Color.Red
        ZCOROAc.ForeColor = Color.Red
        DMCc.ForeColor = Color.Red
        DECOc.ForeColor = Color.Red
        DPCOROAc.ForeColor = Color.Red
        DICOc.ForeColor = Color.Red
        BETACOROAc.ForeColor = Color.Red
        PASSOCOc.ForeColor = Color.Red
        PassoCOFc.ForeColor = Color.Red
        SSOCOROAc.ForeColor = Color.Red
        LUCc.ForeColor = Color.Red
        LUSCc.ForeColor = Color.Red
        RCc.ForeColor = Color.Red
        AXAP2Fc.ForeColor = Color.Red
        EFSFNc.ForeColor = Color.Red
        Button1.Enabled = True
        If (PrimeSF = 2) Then
            Button1.ForeColor = Color.Red
        End If
        Button6.ForeColor = Color.Gray
        Button6.Enabled = False
        PrimeSF = 1
        textoSFinvalido = 2
    End Sub
End Class
