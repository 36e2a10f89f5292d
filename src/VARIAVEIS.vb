Option Compare Text

''' <summary>
''' Variáveis globais do programa, partilhadas por FORM_A, FORM_D e MODULO1.
''' </summary>
Public Module VARIAVEIS

    ' Textos das mensagens (LINGUAR) e cópia dos textos da língua anterior.
    Public TX(75) As String
    Public TXi(75) As String
    ''' <summary>
    ''' LINGUAR chooses between LINGUAi and LINGUAf by its "i" or "f" argument. It drops "ç", "ê"
    ''' and brackets from the name, and any name outside its six known languages falls back to
    ''' English.
    ''' </summary>
    Public LINGUAi As String = ""
    Public LINGUAf As String = ""
    Public ACTUALLINGUA As String = ""
    Public TL6 As String = ""
    Public TL7 As String = ""
    ''' <summary>
    ''' TITULAR puts TIPOFUNCIONAMENTO straight after "Radyss" in every window title it builds.
    ''' </summary>
    Public TIPOFUNCIONAMENTO As String = ""

    ' Estado do programa.
    Public ESTA_ABRIR As Boolean
    Public ESTA_FILMAR As Boolean
    Public MOSTRA_RESUL As Boolean
    Public TABPAGE1 As System.Windows.Forms.TabPage
    Public AVISAR As Boolean = True
    Public MBOX As Integer
    ''' <summary>
    ''' CHECK_PARKOU stores its last answer in PARKOU, and LOGOUTAR clears it. While PARKOU is
    ''' False, FREEZAR and PAGAR refuse unless the example flag is set.
    ''' </summary>
    Public PARKOU As Boolean

    ' Ficheiros, pastas e registo.
    Public NOME_ACTUAL As String = ""
    Public DIRACTUAL As String = ""
    Public FILEAUX As String = ""
    Public DS As String = "\"
    ''' <summary>
    ''' GRAVA chooses whether Crypt encodes (True) or decodes (False), using CONTADOR as the key.
    ''' Both must be set before each call, as CRIAR_FORM_A does before decoding registry key "7".
    ''' </summary>
    Public GRAVA As Boolean
    Public CONTADOR As Double
    ''' <summary>
    ''' C_EXEMPLO makes Crypt add the example flag as a leading character when it encodes, and strip
    ''' it when it decodes.
    ''' </summary>
    Public C_EXEMPLO As Boolean

    ' Auxiliares.
    Public AUX1, AUX2, AUX3, AUX4, AUX5, AUX6, AUX8, AUX9, AUX10 As Double
    Public AUX1B, AUX2B As Boolean
    Public AUX1T, AUX2T, AUX5T As String
    Public A1() As Long
    Public A2() As Double
    Public AA1(,) As Double
    Public A1T(), A2T(), A3T() As String
    Public A As Object
    Public INT1, INT2, INT3, INT4, INT5, INT6, INT7, INT10 As Integer
    Public LINHA, COLUNA As Integer
    Public CELULAA As String
    Public CELULAALK As Boolean
    Public VALOR_INICIAL, VALOR_INICIAL1 As Double
    Public INICIAL1, INICIAL2 As Double
    Public CERRADOS As String = ""
    Public CAS As String = ""
    Public FCUNIS As Double

    ' Dados do cálculo.
    Public L, DL, E, I, MUC, PIDM, PIA, PAL As Double
    Public VMAX, VMIN, IVA, VELOC, VF As Double
    Public NTR, NSEC, NCOMB, NEIXOS, NANALISE, EXPOENTE As Integer
    Public ATR, NMV As Double
    Public MODOS(,) As Double
    Public COMBOIO(,), COMBOIOAUX(,) As Double
    Public RES(,) As Double
    Public RESULTADO, NCICLOS, INCRET, FMULT As Double
    Public T, Tmax, TTn, tn, xn, XX, c, w, wd, Vo, Vx, Vi, httn, htTTn As Double
    Public CONTOU As Long
    Public DATA1 As Date
    Public DATA2 As String

End Module
