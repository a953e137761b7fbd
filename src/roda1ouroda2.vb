''' <summary>
''' Copies the selected wheel's diameters into the Invo form and normalises its numeric fields.
''' RadioButton1 picks the wheel 1 values (DI1, RP1, DB1, Folha1.DI1c), otherwise wheel 2; both
''' branches write the same Beta. When invoabertoarq is 0 it first fills in defaults derived from
''' the tool fields. Then every listed field is rewritten with casa decimal places, so defaults and
''' user text end in the same format.
''' </summary>
Module roda1ouroda2
    Public Sub muda_Roda1ouRoda2()
        If Invo.RadioButton1.Checked = True Then
            diamIntplusraio = DI1 + RP1 * 2
            ' The shown diameter never drops below DB1: DI1 = 40 and RP1 = 0.5 give 41, but with
            ' DB1 = 42 the field shows 42.013.
            If diamIntplusraio < DB1 Then
                Invo.Dlimusic.Text = FormatNumber(DB1 + 0.013, casa, , , TriState.False)
            Else : Invo.Dlimusic.Text = FormatNumber(diamIntplusraio, casa, , , TriState.False)
            End If
            Invo.DUIc.Text = Folha1.DI1c.Text

            Invo.EixoB_helc.Text = Beta
            Invo.DUDesbIncl1c.Text = Folha1.DI1c.Text
        Else
            diamIntplusraio = DI2 + RP2 * 2
            If diamIntplusraio < DB2 Then
                Invo.Dlimusic.Text = FormatNumber(DB2 + 0.013, casa, , , TriState.False)
            Else : Invo.Dlimusic.Text = FormatNumber(diamIntplusraio, casa, , , TriState.False)
            End If
            Invo.DUIc.Text = Folha1.DI2c.Text

            Invo.EixoB_helc.Text = Beta
            Invo.DUDesbIncl1c.Text = Folha1.DI2c.Text

        End If

        If invoabertoarq = 0 Then
            Invo.Ndivusic.Text = 60
            ' String fields are converted to numbers implicitly. A Dferrc of 10 gives 5 here, and
            ' a LferrDc of 8 gives 6 for Passo_latc; non-numeric text makes the conversion throw.
            Invo.Sobre_cortec.Text = Invo.Dferrc.Text / 2
            Invo.Sobre_corteFc.Text = Invo.Dferrc.Text / 2
            Invo.Passo_latc.Text = Invo.LferrDc.Text * 0.75
        End If

        ' Runs after the defaults so they too are rounded to casa decimals; TriState.False turns
        ' off digit grouping so the text can be read back as a number.
        Invo.Dferrc.Text = FormatNumber(Invo.Dferrc.Text, casa, , , TriState.False)
        Invo.Lferrc.Text = FormatNumber(Invo.Lferrc.Text, casa, , , TriState.False)
        Invo.Rcferrc.Text = FormatNumber(Invo.Rcferrc.Text, casa, , , TriState.False)
        Invo.DferrDc.Text = FormatNumber(Invo.DferrDc.Text, casa, , , TriState.False)
        Invo.LferrDc.Text = FormatNumber(Invo.LferrDc.Text, casa, , , TriState.False)
        Invo.RcferrDc.Text = FormatNumber(Invo.RcferrDc.Text, casa, , , TriState.False)
        Invo.AFferrc.Text = FormatNumber(Invo.AFferrc.Text, casa, , , TriState.False)
        Invo.FolgaRCc.Text = FormatNumber(Invo.FolgaRCc.Text, casa, , , TriState.False)
        Invo.Distsegc.Text = FormatNumber(Invo.Distsegc.Text, casa, , , TriState.False)
        Invo.Compr_rodac.Text = FormatNumber(Invo.Compr_rodac.Text, casa, , , TriState.False)
        Invo.Sobre_cortec.Text = FormatNumber(Invo.Sobre_cortec.Text, casa, , , TriState.False)
        Invo.Sobre_corteFc.Text = FormatNumber(Invo.Sobre_corteFc.Text, casa, , , TriState.False)
        Invo.Ndivusic.Text = FormatNumber(Invo.Ndivusic.Text, casa, , , TriState.False)
        Invo.Passo_usic.Text = FormatNumber(Invo.Passo_usic.Text, casa, , , TriState.False)
        Invo.Passo_latc.Text = FormatNumber(Invo.Passo_latc.Text, casa, , , TriState.False)
        Invo.SobremetalDc.Text = FormatNumber(Invo.SobremetalDc.Text, casa, , , TriState.False)
        Invo.Zinic.Text = FormatNumber(Invo.Zinic.Text, casa, , , TriState.False)
        Invo.EixoB_helc.Text = FormatNumber(Invo.EixoB_helc.Text, casa, , , TriState.False)
        Invo.DUDesbIncl1c.Text = FormatNumber(Invo.DUDesbIncl1c.Text, casa, , , TriState.False)
        Invo.DUeixoB1c.Text = FormatNumber(Invo.DUeixoB1c.Text, casa, , , TriState.False)
        Invo.DUIc.Text = FormatNumber(Invo.DUIc.Text, casa, , , TriState.False)


    End Sub
End Module
