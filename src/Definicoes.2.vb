' Holds shared state for the gear and tool calculations: geometry inputs, intermediate results and
' form settings that any procedure can read or overwrite. Gira_pontos_1 takes its point and angle
' from here and writes the rotated point back. muda_Roda1ouRoda2 stores its diameter sum here and
' reads the decimal count and the file-open flag. Nothing is passed as parameters, so callers must
' set the input fields before a call and read the outputs after it.
Partial Module Definicoes
    Public DiamextCamuse As Double
    ''' <summary>
    ''' One As clause applies to every name in its list, so each comma-separated group here is all
    ''' Double or all Integer.
    ''' </summary>
    Public raio_furoCamuse, EPROF_FURO As Double
    Public elem As Integer
    Public DMAX As Double
    Public RVEIOEXT As Double
    Public Mostra_cma As Integer
    Public ANGULO As Double
    Public divpol As Integer
    ''' <summary>
    ''' Gira_pontos_1 reads this in degrees and overwrites it with radians, so it must be set again
    ''' before every call.
    ''' </summary>
    Public angrot As Double
    ''' <summary>
    ''' Output of Gira_pontos_1: the rotated point.
    ''' </summary>
    Public x1af As Double
    Public y1af As Double
    Public x1a0 As Double
    Public y1a0 As Double
    Public x2a0 As Double
    Public y2a0 As Double
    Public x2af As Double
    Public y2af As Double
    Public x3a0 As Double
    Public y3a0 As Double
    Public x3af As Double
    Public y3af As Double
    Public x2a1 As Double
    Public y2a1 As Double
    Public x2a2 As Double
    Public y2a2 As Double
    ''' <summary>
    ''' Set by muda_Roda1ouRoda2 to the selected wheel's DI plus twice its RP.
    ''' </summary>
    Public diamIntplusraio As Double
    Public hxCoroa1, hxCoroa2 As Double
    Public Dperf_pasCamuse As Double
    Public Dperf1, Dperf2 As Double
    Public LmaxCremalheira, wd1, wd2 As Double
    Public RCTCabecaCremLIO, ANGRCTCabecaCremLIO As Double
    Public RCTCabecaCremL1, ANGRCTCabecaCremL1 As Double
    Public RCTCabecaCremL2, ANGRCTCabecaCremL2 As Double
    Public DCAB_menorLIO As Double

    Public RCTMACHO1, RCTMACHO2 As Double
    Public RCTFURO1, RCTFURO2 As Double
    Public DCAB_macho1, DCAB_macho2 As Double
    Public DCAB_furo1, DCAB_furo2 As Double
    Public ZQ1, ZQ2, beta1, beta2 As Double
    Public N1, N2 As Integer
    Public RCC1MUSICA, RCC2MUSICA As Double
    Public KTOP1, KTOP2, J1, J2 As Double
    Public fabr1, fabr2 As Double
    Public hxCoroa As Double
    Public RE As Double

    Public comp_seg As Double
    Public DMCcoroa As Double
    Public SENTIDOCoroa As Integer
    Public layer As Integer
    Public Msentido As Integer
    Public Beta1c As Double
    Public Da1 As Double
    Public DCc As Double
    Public DV As Double
    Public DB As Double
    Public ER As Double
    Public Horig As Integer
    Public vorig As Integer
    Public T1Coroa As Double
    Public T2Coroa As Double
    Public X1Coroa As Double
    Public X2Coroa As Double
    Public Y1Coroa As Double
    Public Y2Coroa As Double
    Public RAcoroa As Double
    Public DEcoroa As Double
    Public RBcoroa As Double
    Public DPcoroa As Double
    Public difT1T2 As Double
    Public Lmacho As Double
    Public Lfuro As Double
    Public Respessf As Double
    Public RFc As Double
    ''' <summary>
    ''' When zero, muda_Roda1ouRoda2 writes default cutting values into the form before formatting.
    ''' </summary>
    Public invoabertoarq As Integer
    Public QUALTriag As Integer
    Public nc As Integer
    Public despc As Integer

    Public ESTEPLINTcreml As Double
    Public mCm As Double
    Public alfapressdentecreml As Double
    Public numdentesin As Double
    Public LcraltotalIncl1creml As Double
    Public Nrevolcrem As Double
    Public altcrem As Double

    Public RCT As Double
    Public D As Double
    Public noz As Integer

    Public desl1 As Double
    Public desl2 As Double
    Public nu As Double
    Public OFFSET As Double
    Public N As Integer
    Public ANGLER As Double
    Public NUMPONTOS As Double
    ''' <summary>
    ''' An upper bound of 999 gives 1000 elements, indices 0 to 999.
    ''' </summary>
    Public xrodaAF(999) As Double
    Public yrodaAF(999) As Double
    Public aux As Integer
    Public DECRlin As Double
    Public PerfM As Double
    ''' <summary>
    ''' Number of decimal places FormatNumber uses for every field in muda_Roda1ouRoda2.
    ''' </summary>
    Public casa As Integer

    Public itemRoda As Integer

End Module
