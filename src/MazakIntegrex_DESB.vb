''' <summary>
''' Appends a full Mazak Integrex roughing program for the gear gap to the shared string progrvao,
''' taking all sizes from module-level values. A fixed header sets up tool, spindle, coolant and
''' axes, then opens a labelled block whose B angle is offset by the counter R5. Inside it, one
''' approach, feed and retract sequence is written per roughing pass. After the block, R5 grows by
''' one tooth pitch and a REPEAT line replays it.
''' </summary>
Module MazakIntegrex_DESB
    Public Sub MazakIntegrex_desbaste_1()
        Dim Xp1, Xp2, Zp1, Zp2, Zp3, Zp4, Zp5, Xp4, Xp6, Zp6, Xp7, Xp8, Xp9, Xp10, Zp7, Zp8, Zp9, Zp10, Zp11 As Double

        MsgBox("Usando Mazak Integrex")
        ' Text is appended and never cleared here, so the caller must empty progrvao first if a
        ' fresh program is wanted.
        progrvao = progrvao & "( Desbaste do vão M = " & Mn & " Z =" & Z1 & ")" & Environment.NewLine
        progrvao = progrvao & "( Ferramenta - Diam = " & Dferr & " largura = " & Invo.LferrDc.Text & " raio = " & Rcferr & ")" & Environment.NewLine
        progrvao = progrvao & "B00" & Environment.NewLine
        progrvao = progrvao & "G109 L1" & Environment.NewLine
        progrvao = progrvao & "N0001 (DESBASTE DO VAO)" & Environment.NewLine
        progrvao = progrvao & "M901" & Environment.NewLine
        progrvao = progrvao & "G28 U0" & Environment.NewLine
        progrvao = progrvao & "G28 V0 W0" & Environment.NewLine
        ' Chr(34) wraps the tool name in double quotes.
        progrvao = progrvao & "T01 T00 M06 = " & Chr(34) & "INVO_DESB" & Chr(34) & Environment.NewLine
        progrvao = progrvao & "G53.5" & Environment.NewLine
        progrvao = progrvao & "G21 G90 G40 G80 G17 G98" & Environment.NewLine
        progrvao = progrvao & "M200" & Environment.NewLine
        progrvao = progrvao & "G97 S1700 M203" & Environment.NewLine
        progrvao = progrvao & "G122.1" & Environment.NewLine
        progrvao = progrvao & "M08" & Environment.NewLine
        progrvao = progrvao & "M250" & Environment.NewLine
        progrvao = progrvao & "G00 B90." & Environment.NewLine
        progrvao = progrvao & "M251" & Environment.NewLine
        progrvao = progrvao & "M212" & Environment.NewLine
        progrvao = progrvao & "G00 C0." & Environment.NewLine
        progrvao = progrvao & "M211" & Environment.NewLine
        progrvao = progrvao & "G19" & Environment.NewLine
        progrvao = progrvao & "G122.1" & Environment.NewLine
        progrvao = progrvao & "G53.5" & Environment.NewLine
        progrvao = progrvao & "( INICIO CONTADOR )" & Environment.NewLine
        progrvao = progrvao & "R5 = 0 ( angulo de deslocamento )" & Environment.NewLine
        progrvao = progrvao & "MARCA:" & Environment.NewLine
        ' B is positioned at 0 plus R5, so each replay of the block starts at the next indexed
        ' angle.
        progrvao = progrvao & "G0 B=(0+R5)" & Environment.NewLine
        Dim Contdeselab As Single

        ' Both ends are inclusive, so NPDVtotal + 1 passes are written, and Xdesbtotal and
        ' Ydesbtotal need indexes 0 through NPDVtotal.
        For Contdeselab = 0 To NPDVtotal
            yy1 = Ydesbtotal(Contdeselab)

            ' Clearance is half of DE1 plus DLRF plus Distseg; DE1 = 100, DLRF = 5 and Distseg = 2
            ' give 57.
            Xp1 = DE1 / 2 + DLRF + Distseg  '3 
            Xp2 = DE1 / 2 + Distseg
            Zp1 = Zini         '4
            Zp2 = DE1 / 2 + DLRF + Distseg  '200
            Xp4 = yy1
            Zp6 = Zini       '25
            Zp3 = DE1 / 2 + DLRF + Distseg  '300
            Zp4 = Zini    '400
            Zp5 = DE1 / 2 + DLRF + Distseg '99
            Xp6 = DE1 / 2 + Distseg '99
            Zp6 = Zini         ' Vltatmp

            '200 retorna
            Xp7 = -DE1 / 2 - DLRF - Distseg
            Zp7 = DE1 / 2 + Distseg '3 
            Zp8 = Zini       '4
            Xp8 = -DE1 / 2 - DLRF - Distseg
            Xp9 = yy1
            Zp9 = Zini       '25
            Zp8 = -DE1 / 2 - DLRF - Distseg '99
            Zp11 = Zini
            Xp10 = -DE1 / 2 - DLRF - Distseg
            Zp9 = DE1 / 2 + Distseg '99
            Zp10 = Zini       ' Vltatmp

            '200 retorna
            progrvao = progrvao & "G0 Z" & FormatNumber(Xp1, 3) & " Y" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
            ' FormatNumber writes three decimals using the current regional settings.
            progrvao = progrvao & "G0 X" & FormatNumber(Xp2, 3) & Environment.NewLine
            progrvao = progrvao & "G0 Z" & FormatNumber(Zp2, 3) & " X" & FormatNumber(Xp4, 3) & " Y" & FormatNumber(Zini_rasgo, 3) & Environment.NewLine
            ' In the feed move, the Z word carries Xdesbtotal plus DLRF and the X word carries
            ' this pass's Ydesbtotal value, followed by EixoNome.
            progrvao = progrvao & "G1 Z" & FormatNumber(Xdesbtotal(Contdeselab) + DLRF, 3) & " X" & FormatNumber(yy1, 3) & EixoNome & Environment.NewLine
            ' The Y target is Zini_ABS minus Compr_roda minus Sobre_corte; 0, 30 and 2 give
            ' -32.000.
            progrvao = progrvao & "G1 Y" & FormatNumber(Zini_ABS - Compr_roda - Sobre_corte, 3) & Environment.NewLine
            progrvao = progrvao & "G0 X" & FormatNumber(Xp2, 3) & Environment.NewLine
        Next

        progrvao = progrvao & "( RETORNA AO CICLO COM REPETICAO )" & Environment.NewLine
        ' The step is one tooth pitch in degrees: Z1 = 20 gives R5 + 18.000.
        progrvao = progrvao & "R5 = (R5 + " & FormatNumber(360 / Z1, 3) & ")" & Environment.NewLine
        progrvao = progrvao & "FIMMARCA:" & Environment.NewLine
        ' Subtraction binds tighter than &, so Z1 - 1 is computed before joining; Z1 = 20 writes
        ' P19.
        progrvao = progrvao & "REPEAT MARCA FIMMARCA P" & Z1 - 1 & Environment.NewLine
        progrvao = progrvao & "G00 G40 M09 M154" & Environment.NewLine
        progrvao = progrvao & "G28 U0" & Environment.NewLine
        progrvao = progrvao & "G28 V0 W0" & Environment.NewLine
        progrvao = progrvao & "M30" & Environment.NewLine


    End Sub
End Module
