''' <summary>
''' Appends to the shared progrvao string a G-code program that rough-mills every tooth gap of a
''' gear on a table with C and B axes. The main part writes the header, tool change, spindle speed
''' RPMdesb and feed AVANCOdesb, tilts B to -90 and calls block N100 Z1 times. Block N100 cuts every
''' roughing pass of one gap and then indexes C by one tooth. Globals such as Z1, NPDVtotal, DE1 and
''' the pass arrays must be set before the call.
''' </summary>
Module MazakVariaxis_DESB
    Public Sub MazakVariaxis_desb_1()
        MsgBox("Usando Mazak Variaxis")
        progrvao = progrvao & "(MAZAK Variaxis J300 mesa com eixos C e B)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "( Desbaste do vão M = " & Mn & " Z =" & Z1 & ")" & Environment.NewLine
        progrvao = progrvao & "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" & Environment.NewLine
        progrvao = progrvao & "G21 G90 G17" & Environment.NewLine
        progrvao = progrvao & "G61.1" & Environment.NewLine
        progrvao = progrvao & "(DESBASTE DO VAO)" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "T01 T02 M06" & Environment.NewLine
        progrvao = progrvao & "S" & RPMdesb & " M3" & Environment.NewLine
        progrvao = progrvao & "G94 F" & AVANCOdesb & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G0 B-90." & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G54" & Environment.NewLine
        progrvao = progrvao & "G54.2 P1" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "G0 C0." & Environment.NewLine
        ' The block runs Z1 times; with Z1 = 20 each run ends with an 18 degree C step, so the
        ' twenty gaps cover a full turn.
        progrvao = progrvao & "M98 H100 L" & Z1 & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "M30" & Environment.NewLine
        progrvao = progrvao & " " & Environment.NewLine
        progrvao = progrvao & "N100" & Environment.NewLine
        Dim Ev1txs, Tv1txs, Xv1txs, Ev2txs, Tv2txs, Xv2txs, Ev3txs, Tv3txs, Xv3txs, Tv4txs, Xv4txs As Double
        Dim Ev5txs, Tv5txs, Xv5txs, Ev6txs, Tv6txs, Xv6txs, Ev7txs, Tv7txs, Xv7txs, Tv8txs, Xv8txs As Double
        ' Each index from 0 to NPDVtotal inclusive reads one pass point, so Ydesbtotal and
        ' Xdesbtotal need NPDVtotal + 1 entries.
        For j As Single = 0 To NPDVtotal
            yy1 = Ydesbtotal(j)
            'Novo sistema cliente 30/3/15
            Ev1txs = DE1 / 2 + DLRF + Distseg
            Tv1txs = DE1 / 2 + Distseg
            Xv1txs = Zini
            Ev2txs = DE1 / 2 + DLRF + Distseg
            Tv2txs = yy1
            Xv2txs = Zini
            Ev3txs = DE1 / 2 + DLRF + Distseg
            Tv3txs = Zini
            Xv3txs = DE1 / 2 + DLRF + Distseg
            Tv4txs = DE1 / 2 + Distseg
            Xv4txs = Zini
            Ev5txs = -DE1 / 2 - DLRF - Distseg
            Tv5txs = DE1 / 2 + Distseg
            Xv5txs = Zini
            Ev6txs = -DE1 / 2 - DLRF - Distseg
            Tv6txs = yy1
            Xv6txs = Zini
            Ev7txs = -DE1 / 2 - DLRF - Distseg
            Tv7txs = Zini
            Xv7txs = -DE1 / 2 - DLRF - Distseg
            Tv8txs = DE1 / 2 + Distseg
            Xv8txs = Zini

            ' The pass rapids to the start, drops to Z clearance, feeds to the pass point, feeds
            ' along X to the cut end and lifts back to clearance, so the next pass starts clear of
            ' the part.
            progrvao = progrvao & "G0 Y" & FormatNumber(-Ev1txs, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
            progrvao = progrvao & "G0 Z" & FormatNumber(Tv1txs, 3) & Environment.NewLine
            progrvao = progrvao & "G0 Y" & FormatNumber(-Ev2txs, 3) & " Z" & FormatNumber(Tv2txs, 3) & " X" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
            progrvao = progrvao & "G1 Y" & FormatNumber(-(Xdesbtotal(j) + DLRF), 3) & " Z" & FormatNumber(yy1, 3) & Environment.NewLine
            progrvao = progrvao & "G1 X" & FormatNumber(Zini_ABS - Compr_roda - Sobre_corte, 3) & Environment.NewLine
            progrvao = progrvao & "G0 Z" & FormatNumber(Tv1txs, 3) & Environment.NewLine 'recua pro Z+ "distseg"
        Next
        progrvao = progrvao & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
        ' G91 makes the C step incremental, and G90 restores absolute mode before M99 returns to
        ' the caller.
        progrvao = progrvao & "G91 C[360/" & Z1 & "]" & Environment.NewLine
        progrvao = progrvao & "G90" & Environment.NewLine
        progrvao = progrvao & "M99" & Environment.NewLine
    End Sub

End Module
