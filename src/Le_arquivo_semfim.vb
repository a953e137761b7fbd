''' <summary>
''' Loads a fixed-order data file from caminhosf &amp; nomesf into module-level variables, one line
''' per variable, without touching any form. 36 value lines are followed by 38 reserved lines that
''' are read and discarded, so a complete file has 74 lines and each value is identified only by its
''' position.
''' </summary>
Module Le_arquivo_semfim
Sub Ler_arquivo_semfim()

        ' There is no Try: a missing file, or a line that cannot be stored in its variable's type,
        ' throws to the caller with the variables read before it already overwritten.
        Using Minhaleituracaminho As System.IO.StreamReader = System.IO.File.OpenText(caminhosf & nomesf)
            Relacao_sf = Minhaleituracaminho.ReadLine
            EC_sf = Minhaleituracaminho.ReadLine
            Nentradas_sf = Minhaleituracaminho.ReadLine
            Alfa_sf = Minhaleituracaminho.ReadLine
            DPSF_sf = Minhaleituracaminho.ReadLine
            DESF_sf = Minhaleituracaminho.ReadLine
            DISF_sf = Minhaleituracaminho.ReadLine
            ' Passo_sf is assigned at positions 8, 12, 17 and 26; each read overwrites the one
            ' before, so after the block only the 26th line's value remains.
            Passo_sf = Minhaleituracaminho.ReadLine
            EFSF = Minhaleituracaminho.ReadLine
            F1SF = Minhaleituracaminho.ReadLine
            F2SF = Minhaleituracaminho.ReadLine
            Passo_sf = Minhaleituracaminho.ReadLine
            Mf_sf = Minhaleituracaminho.ReadLine
            DECO = Minhaleituracaminho.ReadLine
            DPc_sf = Minhaleituracaminho.ReadLine
            DICO = Minhaleituracaminho.ReadLine
            Passo_sf = Minhaleituracaminho.ReadLine
            Zc_sf = Minhaleituracaminho.ReadLine
            BetaDESF_sf = Minhaleituracaminho.ReadLine
            Mn_sf = Minhaleituracaminho.ReadLine
            ' Position 21 goes to reserva2 rather than a named value, keeping the following lines
            ' at their positions.
            reserva2 = Minhaleituracaminho.ReadLine
            Passo_nf = Minhaleituracaminho.ReadLine
            AXAP2 = Minhaleituracaminho.ReadLine
            CUSF = Minhaleituracaminho.ReadLine
            DMC = Minhaleituracaminho.ReadLine
            Passo_sf = Minhaleituracaminho.ReadLine
            SSocoroa = Minhaleituracaminho.ReadLine
            LUC = Minhaleituracaminho.ReadLine
            LUSC = Minhaleituracaminho.ReadLine
            RC = Minhaleituracaminho.ReadLine
            Xcoroa = Minhaleituracaminho.ReadLine
            ECC_sf = Minhaleituracaminho.ReadLine
            Folga_sf = Minhaleituracaminho.ReadLine
            Folga_coroa = Minhaleituracaminho.ReadLine
            EFSFN = Minhaleituracaminho.ReadLine
            AXAP2F = Minhaleituracaminho.ReadLine

            ' The reserved lines only keep the reader aligned with the layout; past the end of the
            ' file ReadLine returns Nothing without throwing, so a shorter file still loads.
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine
            reserva = Minhaleituracaminho.ReadLine


        End Using
    End Sub
End Module
