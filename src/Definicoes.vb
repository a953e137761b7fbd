' Declares the program-wide state as public module fields: numeric inputs and derived results,
' file-name and text buffers, axis names and signs, preference slots, coordinate arrays, colors,
' drawing surfaces and a table of numeric factors. A Module keeps one shared copy of each member
' for the whole program, and any code in the project can reach them without qualification. A value
' written in one place is therefore seen everywhere and stays until something overwrites it.
' Nothing here enforces an order, so inputs must be assigned before fields computed from them are
' read. Most fields start at their type default of 0 or Nothing, and only a few carry explicit
' starting values.
Imports System.Math
Partial Module Definicoes
    ''' <summary>
    ''' The pair is line feed followed by carriage return, the reverse of the vbCrLf order, so text
    ''' joined with it differs from text joined with vbCrLf or Environment.NewLine.
    ''' </summary>
    Public wrap As String = Chr(10) & Chr(13)

    'Variáveis para montar caminhos padrões
    Public caminho As String
    Public caminhoinvo As String
    Public caminhosf As String
    Public caminhomodelo As String
    Public caminhoajuda As String
    ''' <summary>
    ''' These default base names are separate fields even where the text matches: nomearq and
    ''' nomearqtxt both start as "roda", and nomesf and nomearqSFtxt both start as "Semfim".
    ''' Assigning one leaves its twin unchanged.
    ''' </summary>
    Public nomearq As String = "roda"
    Public nomeinvo As String = "Fresamento"
    Public nomesf As String = "Semfim"
    Public caminhoTempo As String
    Public nomeimage As String = "RDV2_imagem"
    Public nomeTempo As String = "Tempo_Corte"
    ''' <summary>
    ''' The flags tempoinvalido, textoinvalido and textoSFinvalido start at 2, the state their
    ''' comments describe as "no file yet". Code that creates the file must change the flag, or
    ''' readers will keep seeing the starting state.
    ''' </summary>
    Public tempoinvalido As Integer = 2 ' não existe o arquivo de dados ainda
    Public nomearqtxt As String = "roda"
    Public textoinvalido As Integer = 2 ' não existe arquivo do memorial
    Public nomearqSFtxt As String = "Semfim"
    Public textoSFinvalido As Integer = 2  ' não existe arquivo do memorial
    Public printdoc As String
    Public printdoc2 As String

    'Definições para imagens na tela
    Public pageNum As Integer = 0
    Public totpag As Integer = 1
    ''' <summary>
    ''' MudaCh1 and MudaCh2 start at 2, not the Integer default of 0, so a test against 0 is false
    ''' until code sets them.
    ''' </summary>
    Public MudaCh1 As Integer = 2
    Public MudaCh2 As Integer = 2

    ''' <summary>
    ''' Valores de Entrada 
    ''' </summary>
    Public Mn As Double
    Public Z1 As Double
    Public Z2 As Double
    Public Alfa As Double
    Public Alfarad As Double
    Public Beta As Double
    Public Betarad As Double
    Public Ec As Double
    Public ECReal As Double
    Public DE1 As Double
    Public DE2 As Double
    Public DE1g As Double
    Public DE2g As Double
    Public X1 As Double
    Public X2 As Double
    Public DP1 As Double
    Public DP2 As Double
    Public DI1 As Double
    Public DI2 As Double
    Public DI1g As Double
    Public DI2g As Double

    Public DB1 As Double
    Public DB2 As Double
    Public SSo1 As Double
    Public SSo2 As Double
    Public SNo1 As Double
    Public SNo2 As Double
    Public RP1 As Double
    Public RP2 As Double
    ''' <summary>
    ''' Only whole numbers fit here. A fractional value assigned through implicit conversion or CInt
    ''' is rounded half to even, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public DivF As Integer
    Public DivFU As Integer
    Public AD1 As Double
    Public AD2 As Double
    Public FPD As Double
    Public FPD2 As Double
    Public FE1 As Double
    Public FE2 As Double
    Public FRP As Double
    Public SSe1 As Double
    Public SSe2 As Double
    Public evoalfa As Double
    Public alfacalc As Double
    Public alfacalcrad As Double
    Public evoalfacalc As Double
    Public Dpino As Double
    Public Dpino1 As Double
    Public Dpino2 As Double
    Public passohel1 As Double
    Public passohel2 As Double
    Public serial As String
    Public licença As String
    Public licençadigitada As String
    Public cliente As String
    Public versaoCOMP As String
    Public versaomax As String
    ''' <summary>
    ''' Until assigned, this holds Date's default, its minimum value, so a comparison against any
    ''' real date treats it as earlier.
    ''' </summary>
    Public datalimite As Date
    Public serial_invo As String
    Public licença_invo As String
    Public licençadigitada_invo As String
    Public apfrad As Double
    Public apf As Double
    Public passo As Double
    Public MNf As Double
    ''' <summary>
    ''' These Integer flags start at 0 and keep whatever was last written, because module fields
    ''' persist for the life of the program.
    ''' </summary>
    Public primecalc As Integer
    Public salvofinal As Integer
    Public salvofinalinvo As Integer
    Public diamtextoglobal As String
    Public diamtextovaoglobal As String
    Public NZ1 As Double
    Public NZ2 As Double
    Public W1 As Double
    Public W2 As Double
    Public MM1 As Double
    Public MM2 As Double
    Public atualizaMM As Integer
    Public evoapf As Double
    Public mudapino1 As Integer
    Public mudapino2 As Integer
    Public mudanz1 As Integer
    Public mudanz2 As Integer
    Public mudaDE1 As Integer
    Public mudaDE2 As Integer
    Public mudaDI1 As Integer
    Public mudaDI2 As Integer
    ''' <summary>
    ''' Unassigned String fields like these hold Nothing. Concatenating one with &amp; yields just
    ''' the other operand, but calling an instance member such as Length on it throws
    ''' NullReferenceException.
    ''' </summary>
    Public reserva As String
    Public reserva2 As String
    Public SSo1t As Double
    Public SSo2t As Double
    Public Dlimusi As Double
    Public fundotexto As String
    Public fundotextoF2 As String
    Public CabecalhoCNC As String
    Public finalCNC As String
    Public Xrasgocentral As Double
    Public Yrasgocentral As Double
    Public XC As Double
    Public YC As Double
    Public XCR As Double
    Public YCR As Double
    Public Rcferr As Double
    Public PrevInvoyn As Integer
    Public PrevInvoVao As Integer
    Public ENVSM As Double
    Public CENCSM As Double
    Public EixoNome As String
    Public EixoABS As String
    Public Eixo5 As String
    Public x1c0 As Double
    Public y1c0 As Double
    ''' <summary>
    ''' Single keeps about seven significant digits, so values moved between this field and the
    ''' Double fields around it can lose precision. For example, 1234.56789 stored here reads back
    ''' near 1234.568.
    ''' </summary>
    Public NPDV As Single
    Public MAQCOM As Integer
    Public Alinhape As Single
    Public progrvao As String
    Public Dferr As Double
    Public Dferrd As Double
    Public x162centro As Double
    Public y162centro As Double
    Public x162delta As Double
    Public y162delta As Double
    Public x162ponta As Double
    Public y162ponta As Double
    Public DLRF As Double
    Public Compr_roda As Double
    Public Zini_ABS As Double
    Public Distseg As Double
    Public Zini As Double
    Public passo_usi As Double
    Public Zini_rasgo As Double
    Public Sobre_corte As Double
    Public Sobre_corteF As Double
    Public NPDVtotal As Single
    Public TransNorm As Integer
    Public logonoff As Integer
    Public logrd As String
    Public Previewonoff As Integer
    Public yy1final As Double
    Public p1dx As Double
    Public p1dy As Double
    Public p2dx As Double
    Public p2dy As Double
    Public p3dx As Double
    Public p3dy As Double
    Public p4dx As Double
    Public p4dy As Double
    Public angdf As Double
    Public df11 As Double
    Public af11 As Double
    Public corsimu As Integer
    Public RPMdesb As Integer
    Public RPMacab As Integer
    Public AVANCOdesb As Integer
    Public AVANCOacab As Integer
    Public AngAnterior As Double
    Public AngAnteriorF2 As Double
    Public diamtexto As String
    Public diamtextoF2 As String
    Public evoalfae1 As Double
    Public alfainiCrad As Double
    Public alfae1rad As Double
    Public cosalfae1 As Double
    Public phiK1rad As Double
    Public phiK1radrasgo As Double
    Public phiK1rasgo As Double
    Public phiK1 As Double
    Public alphae1 As Double
    Public BetaK1rad As Double
    Public evoBetaK1 As Double
    Public Helicoidal As Integer
    Public NegX As Double
    Public NegY As Double
    Public NegZ As Double
    Public NegI As Double
    Public NegJ As Double
    Public NegK As Double
    Public NegU As Double
    Public NegV As Double
    Public NegW As Double
    Public NegA As Double
    Public NegB As Double
    Public NegC As Double
    Public NegA2 As Double
    Public NegB2 As Double
    Public NegC2 As Double
    Public NegR As Double
    Public NomeX As String
    Public NomeY As String
    Public NomeZ As String
    Public NomeI As String
    Public NomeJ As String
    Public NomeK As String
    Public NomeU As String
    Public NomeV As String
    Public NomeW As String
    Public NomeA As String
    Public NomeB As String
    Public NomeC As String
    Public NomeR As String
    Public NomeAincr As String
    Public NomeBincr As String
    Public NomeCincr As String
    Public NomeA2 As String
    Public NomeB2 As String
    Public NomeC2 As String
    Public NomeA2incr As String
    Public NomeB2incr As String
    Public NomeC2incr As String
    Public AFferr As Double
    Public AFferrrad As Double
    Public EixoB_hel As Double
    Public ponto1x As Double
    Public ponto1y As Double
    Public ponto1z As Double
    Public ponto2x As Double
    Public ponto2y As Double
    Public ponto2z As Double
    Public ponto3x As Double
    Public ponto3z As Double
    Public ponto4x As Double
    Public ponto4y As Double
    Public ponto4z As Double
    Public ponto5x As Double
    Public ponto5y As Double
    Public ponto5z As Double
    Public ponto6x As Double
    Public ponto6y As Double
    Public ponto6z As Double
    Public ponto7x As Double
    Public ponto7z As Double
    Public ponto8x As Double
    Public ponto8y As Double
    Public ponto8z As Double
    Public deltaY1 As Double
    Public deltaY2 As Double
    Public xx1 As String
    Public yy1 As String
    Public xx2 As String
    Public yy2 As String
    Public ainivert As Double
    Public afinal As Double
    Public raioponto As Double
    Public XF1central As Double
    Public YF1central As Double
    Public Drasgocentral As Double
    Public ainivert2 As Double
    Public afinal2 As Double
    Public raioponto2 As Double
    Public xx1central As Double
    Public yy1central As Double
    Public yy1incli As Double
    Public AngAtualcentral As Double
    Public angatualinc As Double
    Public angatualincF2 As Double
    Public deltav1 As Integer
    Public diamtexto2flanco As String
    Public FolgaRC As Double
    Public DUI As Double
    Public Difint As Double
    ''' <summary>
    ''' A Color structure defaults to Color.Empty, whose IsEmpty is True, until code assigns a real
    ''' color.
    ''' </summary>
    Public fundocolor As System.Drawing.Color
    Public Textocolor As System.Drawing.Color
    ''' <summary>
    ''' The slots mix types: Preferencia1 to 3 and Preferencia8 are Integer, and the rest are
    ''' String. A value read from text must be converted before it is stored in an Integer slot.
    ''' </summary>
    Public Preferencia1 As Integer
    Public Preferencia2 As Integer
    Public Preferencia3 As Integer
    Public Preferencia4 As String
    Public Preferencia5 As String
    Public Preferencia6 As String
    Public Preferencia7 As String
    Public Preferencia8 As Integer
    Public Preferencia9 As String
    Public Preferencia10 As String
    Public Preferencia11 As String
    Public Preferencia12 As String
    Public Preferencia13 As String
    Public Preferencia14 As String
    Public Preferencia15 As String
    Public Preferencia16 As String
    Public Preferencia17 As String
    Public Preferencia18 As String
    Public Preferencia19 As String
    Public Preferencia20 As String
    Public Preferencia21 As String
    Public Preferencia22 As String
    Public Preferencia23 As String
    Public Preferencia24 As String
    Public Preferencia25 As String
    Public Preferencia26 As String
    Public Preferencia27 As String
    Public Preferencia28 As String
    Public Preferencia29 As String
    Public Preferencia30 As String
    Public X1xt As Double
    Public X2xt As Double
    Public DPdeslo1 As Double
    Public DPdeslo2 As Double
    Public vaoDG As Double
    Public vaoDI As Double
    Public newX As Double
    Public newZ As Double
    Public betag68 As Double
    ''' <summary>
    ''' transp1 to transp10 are Double, and transp11 to transp27 are Single, so the later slots
    ''' carry the lower precision described for NPDV.
    ''' </summary>
    Public transp1 As Double
    Public transp2 As Double
    Public transp3 As Double
    Public transp4 As Double
    Public transp5 As Double
    Public transp6 As Double
    Public transp7 As Double
    Public transp8 As Double
    Public transp9 As Double
    Public transp10 As Double
    Public transp11 As Single
    Public transp12 As Single
    Public transp13 As Single
    Public transp14 As Single
    Public transp15 As Single
    Public transp16 As Single
    Public transp17 As Single
    Public transp18 As Single
    Public transp19 As Single
    Public transp20 As Single
    Public transp21 As Single
    Public transp22 As Single
    Public transp23 As Single
    Public transp24 As Single
    Public transp25 As Single
    Public transp26 As Single
    Public transp27 As Single
    Public Mtroc As Double
    Public Ztroc As Double
    Public dtroc As Double
    Public dftroc As Double
    Public dbtroc As Double
    Public atroc As Double
    Public btroc As Double
    Public sntroc As Double
    Public rktroc As Double
    Public DCtroc As Double
    Public cvtroc As Double
    Public avtroc As Double
    Public phitroc As Double
    Public cptroc As Double
    Public ytttroc As Double
    Public rfttroc As Double
    Public yfttroc As Double
    Public Tttroc As Double
    Public T2troc As Double
    Public phifttroc As Double
    Public Xexptroc As Double
    Public trococoord As String
    Public DXform As Single
    Public DYform As Single
    Public escform As Single
    Public escformdes As Single
    Public mousexinic As Integer
    Public mouseyinic As Integer
    Public mousexfinal As Integer
    Public mouseyfinal As Integer
    Public panx As Integer
    Public pany As Integer
    Public DUeixoB1 As Double
    Public FatorAjEsc As Single
    Public chang1 As Double
    Public chang2 As Double
    Public chang1transv As Double
    Public chang2transv As Double
    Public comprch1 As Double
    Public comprch2 As Double
    Public Diainich1 As Double
    Public Diainich2 As Double
    Public SNK1 As Double
    Public SNK2 As Double
    ''' <summary>
    ''' A VB array declaration gives the upper bound, not the length. Each of these arrays has 31
    ''' elements, indices 0 to 30, and index 31 throws IndexOutOfRangeException.
    ''' </summary>
    Public xcoordtroc(30) As Double
    Public ycoordtroc(30) As Double
    Public xcoordtroc2(30) As Double
    Public ycoordtroc2(30) As Double
    Public rtptroc(30) As Double
    ''' <summary>
    ''' The center coordinates are fixed at 300 and 225 pixels. They are plain fields, so moving the
    ''' center means assigning both values.
    ''' </summary>
    Public centroformx As Integer = 300 'coordenadas do centro do form em pixels
    Public centroformy As Integer = 225
    Public MnornalSF As Integer = 1
    Public PrimeSF As Integer = 1
    Public AjusteCTRL As Integer = 1
    Public PrevSFCO As Integer = 1
    Public RadiORlong As Integer = 1
    ''' <summary>
    ''' A bound of 1000 gives 1001 elements, indices 0 to 1000. Loops that fill these arrays must
    ''' stop at 1000.
    ''' </summary>
    Public XF1escalaPRE(1000) As Single
    Public YF1escalaPRE(1000) As Single
    ''' <summary>
    ''' X1troc and Y1troc each hold 201 Single elements, indices 0 to 200.
    ''' </summary>
    Public X1troc(200) As Single
    Public Y1troc(200) As Single
    Public PrintGerar As Integer = 0
    Public primeiraimg As Integer = 2
    ''' <summary>
    ''' The initializer runs when the module's shared state is first touched. At that moment it
    ''' reaches Preview's default instance and creates a Graphics bound to PictureBox2's current
    ''' surface. If that creation throws, the module's type initializer fails with
    ''' TypeInitializationException and every field here becomes unreachable. Anything drawn through
    ''' this object is not kept by the control and disappears the next time PictureBox2 repaints.
    ''' </summary>
    Public myGraphicsr2 As System.Drawing.Graphics = Preview.PictureBox2.CreateGraphics()
    ''' <summary>
    ''' These start with the same values as centroformx and centroformy but are separate storage, so
    ''' changing one pair does not move the other.
    ''' </summary>
    Public centroformxpr As Integer = 300 'coordenadas do centro do form em pixels
    Public centroformypr As Integer = 225
    Public Internayes As Integer = 1
    Public veio_do_epi As Integer = 0


    ''Definições para SEMFIM
    Public Nentradas_sf As Integer
    Public EC_sf As Double
    Public Relacao_sf As Double
    Public Zc_sf As Integer
    Public Beta_sf As Double
    Public BetaDESF_sf As Double
    Public Betarad_sf As Double
    Public BetaradDESF_sf As Double
    Public Passo_sf As Double
    Public Passo_nf As Double
    Public Mn_sf As Double
    Public Mf_sf As Double
    Public Alfa_sf As Double
    Public Alfarad_sf As Double
    Public DESF_sf As Double
    Public DPSF_sf As Double
    Public DPSFmax_sf As Double
    Public DPSFmin_sf As Double
    Public DISF_sf As Double
    Public PassoHSF_sf As Double
    Public DPc_sf As Double
    Public X1c_sf As Double
    Public MDEFEXT As Double
    Public DECO As Double
    Public DICO As Double
    Public EFSF As Double
    Public F1SF As Double
    Public F2SF As Double
    Public Primcalcsf As Integer
    Public transpsf1 As Single
    ' Variaveis para coroa 
    Public Xcoroa As Double
    Public SSocoroa As Double
    Public ECC_sf As Double
    Public CUSF As Double
    Public LUC As Double
    Public LUSC As Double
    Public AXAP2 As Double
    Public RC As Double
    Public DMC As Double
    Public DBcoroa As Double
    Public apfcoroa As Double
    Public apfradcoroa As Double
    Public evoapfcoroa As Double
    Public Folga_sf As Double
    Public Folga_coroa As Double
    Public DPcx_sf As Double
    Public EFSFN As Double
    Public Saida_sf As String
    Public recomendado_sf As String
    Public AXAP2F As Double
    ''' <summary>
    ''' Both fields stay Nothing until assigned, so drawing or saving through them before that
    ''' throws NullReferenceException.
    ''' </summary>
    Public myGraphicsr3 As System.Drawing.Graphics
    Public PrintImagem As System.Drawing.Bitmap
    Public deslangprev As Double
    ' Variáveis para tratar Gerentes de Impressão (Imagens)
    Public RODAG3 As Single
    Public contag3 As Single
    Public MG3 As Double
    Public ZG3 As Double
    Public DPG3 As Double
    Public DEG3 As Double
    Public DIG3 As Double
    Public DBG3 As Double
    Public SSoG3 As Double
    Public RPG3 As Double
    Public XG3 As Double
    Public AHG3 As Double
    Public AHRADG3 As Double
    Public PX_DiaEXT As Double
    Public PY_DiaEXT As Double
    Public ANG_DiaEXTrad As Double
    Public ANG_DiaEXT As Single
    Public ALFARADG3 As Double
    Public EVOAPFG3 As Double
    Public FE1G3 As Double
    Public pontodecimal As Single
    Public alfawI As Double
    Public alfawIrad As Double
    Public evoalfawI As Double
    Public CDIF As Double
    '' Variáveis executar
    Public ad1temp As Double
    Public fpdtemp As Double
    Public Grecobr As Double
    Public CompEng As Double
    Public ReltransEPI As Double
    Public ANGdecimal As Double
    Public GMStxt As String
    Public Ydesbtotal(1000) As Double
    Public Xdesbtotal(1000) As Double
    ''Variaveis para programação do ABS 

    Public DF1(1000) As Double
    Public DF2(1000) As Double
    Public XF1(1000) As Double
    Public YF1(1000) As Double
    Public XF2(1000) As Double
    Public YF2(1000) As Double
    Public AngAtual(1000) As Double
    Public AngAtualF2(1000) As Double

    ''' <summary>
    ''' Both counters start at 0 and are never reset here. A routine that needs a fresh count must
    ''' clear them itself.
    ''' </summary>
    Public errdb1 As Integer = 0
    Public errdb2 As Integer = 0


    Public sss(1000) As Double

    ''' <summary>
    ''' Unlike the other String fields, prts starts as an empty string rather than Nothing, so
    ''' instance calls on it work before any assignment.
    ''' </summary>
    Public prts As String = ""
    Public ligatransf As Integer = 0
    Public ligainvalida As Integer = 1
    ''' <summary>
    ''' recalcfator starts at 0, and the fator fields below keep their starting values until code
    ''' assigns new ones.
    ''' </summary>
    Public recalcfator As Integer = 0
    ''' <summary>
    ''' Each factor is an independent Double initialized once when the module loads. Changing one at
    ''' run time affects every later reader for the rest of the session.
    ''' </summary>
    Public fator1 As Double = 45
    Public fator2 As Double = 43.6862
    Public fator3 As Double = 0.8
    Public fator4 As Double = 44.9589
    Public fator5 As Double = 1.9577
    Public fator6 As Double = 44.438
    Public fator7 As Double = 0.5264
    Public fator8 As Double = 44.2072
    Public fator9 As Double = 2.2313
    Public fator10 As Double = 44.7214
    Public fator11 As Double = 2.8441
    Public fator12 As Double = 37.1615
    Public fator13 As Double = 9.1877
    Public fator14 As Double = 1.5382
    Public fator15 As Double = 31.3388
    ''' <summary>
    ''' fator16 through fator30 all start at the same value as fator13 and fator16, 9.1877, so they
    ''' read identically until something assigns them.
    ''' </summary>
    Public fator16 As Double = 9.1877
    Public fator17 As Double = 9.1877
    Public fator18 As Double = 9.1877
    Public fator19 As Double = 9.1877
    Public fator20 As Double = 9.1877
    Public fator21 As Double = 9.1877
    Public fator22 As Double = 9.1877
    Public fator23 As Double = 9.1877
    Public fator24 As Double = 9.1877
    Public fator25 As Double = 9.1877
    Public fator26 As Double = 9.1877
    Public fator27 As Double = 9.1877
    Public fator28 As Double = 9.1877
    Public fator29 As Double = 9.1877
    Public fator30 As Double = 9.1877

End Module
