Imports System.IO.Ports
Imports System.Media
Imports System.Math


Partial Public Class Folha1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the program from the menu. When salvofinal is 0 it first asks whether to save. Every
    ''' branch ends with End, which stops the process at once, so no form closing events run after
    ''' it.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SairToolStripMenuItem.Click
        If salvofinal = 0 Then
            Dim msg As String
            Dim style As MsgBoxStyle
            Dim title As String
            Dim result As MsgBoxResult
            msg = "Arquivo não salvo. Gravar arquivo antes de Sair?"    ' Define message.
            ' DefaultButton2 makes No the default answer, so pressing Enter at the prompt exits
            ' without opening the save dialog.
            style = MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Critical Or
            MsgBoxStyle.YesNo    ' Define buttons.
            title = "Sair do Aplicativo"    ' Define title.
            result = MsgBox(msg, style, title)
            If result = MsgBoxResult.Yes Then
                SaveFileDialog1.ShowDialog() 'salva imagens 
                Dim nome_resultado = SaveFileDialog1.FileName

                ' caminho keeps the trailing backslash and nomearq holds only the part after it.
                ' Both are set, along with the window title, before Gravar_arquivo is called.
                caminho = Achacaminho(nome_resultado)
                nomearq = Achanome(nome_resultado)
                Me.Text = "Roda dentada" & " - " & nomearq

                Call Gravar_arquivo()
                End
            Else
                End
            End If
        Else
            End
        End If
    End Sub

    ''' <summary>
    ''' Returns the text up to and including the last backslash. For example, "C:\proj\a.rd" gives
    ''' "C:\proj\". With no backslash, or with an empty string, iPos ends at 0 and the result is "".
    ''' </summary>
    Public Function Achacaminho(ByVal sPathIn As String) As String
        Dim iPos As Integer
        Dim len_spathin As Integer

        len_spathin = Len(sPathIn)
        For iPos = len_spathin To 1 Step -1
            ' InStr returns the position of the match, or 0 if there is none. A nonzero value
            ' counts as True, so the loop stops on the first backslash found from the right.
            If InStr("\", Mid(sPathIn, iPos, 1)) Then Exit For
        Next
        Achacaminho = Mid(sPathIn, 1, iPos)
    End Function

    ''' <summary>
    ''' Returns the text after the last backslash. For example, "C:\proj\a.rd" has length 12 and its
    ''' last backslash is at 8, so Mid(s, 9, 4) gives "a.rd". With no backslash, iPos ends at 0 and
    ''' the whole string is returned.
    ''' </summary>
    Public Function Achanome(ByVal sFileIn As String) As String
        Dim iPos As Integer
        Dim tamanho As Integer

        tamanho = Len(sFileIn)
        For iPos = tamanho To 1 Step -1
            If InStr("\", Mid(sFileIn, iPos, 1)) Then
                Exit For
            End If
        Next
        Achanome = Mid(sFileIn, iPos + 1, Len(sFileIn) - iPos)
    End Function
    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        Contrato_de_uso.Visible = True
    End Sub

    ''' <summary>
    ''' Appends the current value to logrd only while logonoff is 1. The whole log is written back
    ''' to LOGRDC, and the caret is moved to the end so the newest line scrolls into view.
    ''' </summary>
    Private Sub Z2c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Z2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Z2 = " & Z2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Tooth count only accepts digits and Backspace. No sign or decimal separator can be typed
    ''' here.
    ''' </summary>
    Private Sub Z2c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Z2c.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'Permitir Backspace
            Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The button is turned into a red "Recalcular" and only the gear 2 results are invalidated,
    ''' and only while primecalc is 1. The gear 2 flags below are cleared on every change, whatever
    ''' primecalc is.
    ''' </summary>
    Private Sub Z2c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Z2c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            InvalidaZ2.Invalida_Z2_1()
        End If
        mudapino2 = 0 'variável usada quando houver mudanca de Z2
        mudanz2 = 0 'variável usada quando houver mudanca de Z2
        mudaDE2 = 0 'variável usada quando houver mudanca de Z2
        mudaDI2 = 0 'variável usada quando houver mudanca de Z2
        MudaCh2 = 0 'variável usada quando houver mudanca de Z2
    End Sub

    Private Sub Alfac_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Alfac.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Ângulo de pressão = " & Alfac.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Which decimal separator is let through depends on pontodecimal. A period (46) is accepted
    ''' when it is not 1, and a comma (44) when it is 1. Backspace passes in both cases, and any
    ''' other non-digit key is swallowed.
    ''' </summary>
    Private Sub Alfac_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Alfac.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    Private Sub Alfac_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Alfac.LostFocus

    End Sub

    ''' <summary>
    ''' The pressure angle affects both gears, so all results are invalidated rather than one
    ''' gear's. The flags are cleared even before the first calculation.
    ''' </summary>
    Private Sub Alfac_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Alfac.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call invalida_resultados.invalida()
        End If
        mudapino1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
        mudapino2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
        MudaCh1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
        MudaCh2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
    End Sub

    Private Sub Betac_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Betac.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Ângulo de hélice = " & Betac.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub Betac_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Betac.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    Private Sub Betac_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Betac.LostFocus

    End Sub

    ''' <summary>
    ''' Unlike Alfac, the flags here are cleared only while primecalc is 1. This handler also clears
    ''' the diameter flags mudaDE1/2 and mudaDI1/2.
    ''' </summary>
    Private Sub Betac_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Betac.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call invalida_resultados.invalida()
            mudapino1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            mudapino2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            mudaDE1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            mudaDE2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            mudaDI1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            mudaDI2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            MudaCh1 = 0 'variável usada quando houver mudanca de Alfa ou Beta
            MudaCh2 = 0 'variável usada quando houver mudanca de Alfa ou Beta
        End If
    End Sub

    Private Sub ECc_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ECc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Distância entre centros = " & ECc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub


    Private Sub ECc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ECc.TextChanged

    End Sub

    Private Sub X1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles X1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "X1 = " & X1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub X1c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles X1c.KeyPress
        ' Same rule as the angle fields, plus the minus sign (45), because a profile shift may be
        ' negative.
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then 'Permitir ponto / Backspace e Sinal -
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then  'Permitir , / Backspace e Sinal -
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' X1 affects only gear 1, so only the gear 1 results are invalidated.
    ''' </summary>
    Private Sub X1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles X1c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call InvalidaZ1.Invalida_Z1_1()
        End If
        mudapino1 = 0 'variável usada quando houver mudanca de X1
        mudaDE1 = 0 'variável usada quando houver mudanca de X1
        mudaDI1 = 0 'variável usada quando houver mudanca de X1
        MudaCh1 = 0 'variável usada quando houver mudanca de X1
    End Sub

    Private Sub X2c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles X2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "X2 = " & X2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub X2c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles X2c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then 'Permitir ponto / Backspace e Sinal -
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then  'Permitir , / Backspace e Sinal -
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub


    Private Sub X2c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles X2c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            InvalidaZ2.Invalida_Z2_1()
        End If
        mudapino2 = 0 'variável usada quando houver mudanca de X2
        mudaDE2 = 0 'variável usada quando houver mudanca de X2
        mudaDI2 = 0 'variável usada quando houver mudanca de X2
        MudaCh2 = 0 'variável usada quando houver mudanca de X2
    End Sub

    ''' <summary>
    ''' Logs on Enter, that is, every time the box gets focus, not on double-click. The caret is not
    ''' moved to the end here.
    ''' </summary>
    Private Sub FPDc_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles FPDc.Enter
        If logonoff = 1 Then
            logrd = logrd & "Fator dedendum 1 = " & FPDc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
        End If
    End Sub

    Private Sub FPDc_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FPDc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Yellow marks the factor as changed. Invalidation runs only when ligainvalida is 1, so when
    ''' DI1c_TextChanged writes a derived factor here, with ligainvalida at 0, the gear 1 results
    ''' are not invalidated a second time.
    ''' </summary>
    Private Sub FPDc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FPDc.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            FPDc.BackColor = Color.Yellow
            ' This clears mudaDI1 whenever the factor text changes, including when
            ' DI1c_TextChanged writes it. That handler sets mudaDI1 back to 1 only after the
            ' write.
            mudaDI1 = 0
            If ligainvalida = 1 Then
                InvalidaZ1.Invalida_Z1_1()
            End If
        End If
    End Sub


    Private Sub FE1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles FE1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Folga no dente 1 = " & FE1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Tooth clearance accepts a minus sign as well as digits and the separator chosen by
    ''' pontodecimal.
    ''' </summary>
    Private Sub FE1c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FE1c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then 'Permitir ponto / Backspace e Sinal -
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then  'Permitir , / Backspace e Sinal -
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' A clearance change invalidates all results, not only gear 1.
    ''' </summary>
    Private Sub FE1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FE1c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call invalida_resultados.invalida()
        End If
    End Sub

    ''' <summary>
    ''' Logs the clearance when the IME mode of the box changes, not on double-click.
    ''' </summary>
    Private Sub FE2c_ImeModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FE2c.ImeModeChanged
        If logonoff = 1 Then
            logrd = logrd & "Folga no dente 2 = " & FE2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub FE2c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FE2c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then 'Permitir ponto / Backspace e Sinal -
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Or Asc(e.KeyChar) = 45 Then  'Permitir , / Backspace e Sinal -
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub


    Private Sub FE2c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FE2c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call invalida_resultados.invalida()
        End If
    End Sub


    Private Sub AD1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles AD1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator addendum 1 = " & AD1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub AD1c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles AD1c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Typing a factor clears mudaDE1, so an edited outside diameter no longer stands. The gear 1
    ''' results are invalidated only when ligainvalida is 1.
    ''' </summary>
    Private Sub AD1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AD1c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            AD1c.BackColor = Color.Yellow
            mudaDE1 = 0
            If ligainvalida = 1 Then
                InvalidaZ1.Invalida_Z1_1()
            End If
        End If
    End Sub

    Private Sub AD2c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles AD2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator addendum 2 = " & AD2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub AD2c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles AD2c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Same as AD1c, but for gear 2: it clears mudaDE2 and invalidates only the gear 2 results.
    ''' </summary>
    Private Sub AD2c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AD2c.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            AD2c.BackColor = Color.Yellow
            mudaDE2 = 0
            If ligainvalida = 1 Then
                InvalidaZ2.Invalida_Z2_1()
            End If
        End If
    End Sub

    Private Sub FRPc_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles FRPc.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Fator raio do pé do dente = " & FRPc.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub FRPc_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles FRPc.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub


    Private Sub FRPc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FRPc.TextChanged
        If primecalc = 1 Then
            Calcular.ForeColor = Color.Red
            Calcular.Enabled = True
            Calcular.Visible = True
            Calcular.Text = "Recalcular"
            Call invalida_resultados.invalida()
        End If
    End Sub

    ''' <summary>
    ''' Division count accepts only digits and Backspace.
    ''' </summary>
    Private Sub DivFc_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DivFc.KeyPress
        If Asc(e.KeyChar) = Keys.Back Then 'Permitir Backspace
            Exit Sub
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' A change here only flags Button5 in red. No results are invalidated and Calcular is left as
    ''' it is.
    ''' </summary>
    Private Sub DivFc_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DivFc.TextChanged
        Button5.ForeColor = Color.Red
        Button5.Visible = True
    End Sub


    Private Sub DE1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DE1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Diâmetro externo 1 = " & DE1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DE1c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DE1c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An edited outside diameter drives the addendum factor back. ligainvalida is set to 0 first,
    ''' so the AD1c change this causes does not invalidate the results again.
    ''' </summary>
    Private Sub DE1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DE1c.TextChanged
        ligainvalida = 0 'Variavel usada  para evitar updade duplo dos dados quando calculo acaba
        Button5.ForeColor = Color.Red 'avisa que desenho não corresponde aos valores
        Button5.Visible = True 'avisa que desenho não corresponde aos valores
        SSe1c.ForeColor = Color.Red 'avisa que desenho não corresponde aos valores
        Recalcular.Visible = False 'avisa que desenho não corresponde aos valores
        If Not IsNumeric(DE1c.Text) Then Exit Sub
        ' Digit grouping is turned off (TriState.False), so the formatted value has no thousands
        ' separators.
        DE1g = FormatNumber(DE1c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False) 'Diametro externo para cálculo
        Diainich1c.ForeColor = Color.Red 'coloca campo vermelho quando houver mudanca de D1Ef
        ' The factor is derived only when recalcfator is 0. Otherwise AD1c keeps its current text.
        If recalcfator = 0 Then 'recalculo do fator de acordo
            Dim FRE As Double 'fator de redução externo
            ' For example, with DE1g = 52, DPdeslo1 = 48 and Mn = 2, FRE = (52 - 48) / 2 / 2 = 1.
            ' Mn must not be 0.
            FRE = (DE1g - DPdeslo1) / 2 / Mn 'DE1 usado para cálculo / usando DPdeslo dos cálculos originais
            ' Writing AD1c.Text raises AD1c_TextChanged, which clears mudaDE1 when primecalc is 1.
            ' That is why mudaDE1 is set to 1 only after this line.
            AD1c.Text = FormatNumber(FRE, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        End If
        mudaDE1 = 1 'variável usada quando houver mudanca de D1Ef
        MudaCh1 = 2 'indica que houve mudança de uma dimensão. Valor 2 para forçar o invalida
    End Sub

    Private Sub DI1c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DI1c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Diâmetro interno 1 = " & DI1c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

    Private Sub DI1c_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DI1c.KeyPress
        If Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir ponto e Backspace
            If pontodecimal <> 1 Then
                Exit Sub
            End If
        End If
        If Asc(e.KeyChar) = 44 Or Asc(e.KeyChar) = Keys.Back Then 'Permitir , e Backspace
            If pontodecimal = 1 Then
                Exit Sub
            End If
        End If
        If Not Char.IsDigit(e.KeyChar) Then 'Se não for numero e nao for virgula nem ponto
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An edited inside diameter drives the dedendum factor back. Unlike DE1c, this happens without
    ''' any recalcfator check.
    ''' </summary>
    Private Sub DI1c_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DI1c.TextChanged
        ligainvalida = 0 'Variavel usada  para evitar updade duplo dos dados quando calculo acaba
        Button5.ForeColor = Color.Red 'avisa que desenho não corresponde aos valores
        Button5.Visible = True 'avisa que desenho não corresponde aos valores
        If Not IsNumeric(DI1c.Text) Then Exit Sub
        DI1g = FormatNumber(DI1c.Text, casa, TriState.UseDefault, TriState.UseDefault, TriState.False) 'Diametro interno para cálculo
        Dim FP As Double 'fator pé do dente
        ' For example, with DPdeslo1 = 48, DI1g = 43 and Mn = 2, FP = (48 - 43) / 2 / 2 = 1.25. A
        ' larger inside diameter gives a smaller factor.
        FP = (DPdeslo1 - DI1g) / 2 / Mn
        FPDc.Text = FormatNumber(FP, casa, TriState.UseDefault, TriState.UseDefault, TriState.False)
        ' This must stay after the write to FPDc.Text, because FPDc_TextChanged clears mudaDI1
        ' when primecalc is 1.
        mudaDI1 = 1 'variável usada quando houver mudanca de D1Inich
    End Sub

    Private Sub DE2c_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles DE2c.DoubleClick
        If logonoff = 1 Then
            logrd = logrd & "Diâmetro externo 2 = " & DE2c.Text & Environment.NewLine
            LOGONOFFFORM.LOGRDC.Text = logrd
            LOGONOFFFORM.LOGRDC.SelectionStart = LOGONOFFFORM.LOGRDC.Text.Length
            LOGONOFFFORM.LOGRDC.ScrollToCaret()
            LOGONOFFFORM.LOGRDC.Refresh()
        End If
    End Sub

End Class
