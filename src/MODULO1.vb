Option Compare Text

''' <summary>
''' Arranque do programa e rotinas comuns a todo o programa: números e separadores, ficheiros,
''' textos das línguas, codificação dos ficheiros de projecto, exemplo e licença.
''' </summary>
Public Module MODULO1

    Private SEPARADOR As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    Private VEXEMPLO As Boolean
    Private SERVIDOR As New SERVIDOR_LICENCA

    Public Sub Main()
        System.Windows.Forms.Application.Run(CRIAR_FORM_A())
    End Sub

    ''' <summary>
    ''' Lê a última pasta (chave "7") e constrói FORM_A com ESTA_ABRIR ligado, porque os
    ''' ValueChanged dos NumericUpDown disparam dentro de InitializeComponent.
    ''' </summary>
    Public Function CRIAR_FORM_A() As FORM_A
        VERIFICAR_SEPARADORES(True)
        Dim CHAVE7 As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER" & DS & "Software" & DS & "_QuateLin" & DS & "Radyss", "7", Nothing)
        If Not CHAVE7 Is Nothing Then
            GRAVA = False
            CONTADOR = 7464
            DIRACTUAL = Crypt(CHAVE7)
        End If
        ESTA_ABRIR = True
        CRIAR_FORM_A = New FORM_A
        ESTA_ABRIR = False
    End Function

    Public Sub VERIFICAR_SEPARADORES(ByVal VS1 As Boolean)
        SEPARADOR = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
    End Sub

    Public Function VIRGULA() As Boolean
        Return SEPARADOR = ","
    End Function

    ''' <summary>
    ''' Verdadeiro só para um número que CDbl lê nesta máquina: sinal opcional, algarismos e no
    ''' máximo um separador decimal, o da máquina.
    ''' </summary>
    Public Function ENumerico(ByVal EN1 As Object) As Boolean
        If IsNothing(EN1) Then Return False
        Return System.Text.RegularExpressions.Regex.IsMatch(CStr(EN1), "^[+-]?([0-9]+\" & SEPARADOR & "?[0-9]*|\" & SEPARADOR & "[0-9]+)$")
    End Function

    Public Function LEFTF(ByVal LF1 As String, ByVal LF2 As Integer) As String
        If IsNothing(LF1) Or LF2 <= 0 Then Return ""
        Return Left(LF1, LF2)
    End Function

    Public Function RIGHTF(ByVal RF1 As String, ByVal RF2 As Integer) As String
        If IsNothing(RF1) Or RF2 <= 0 Then Return ""
        Return Right(RF1, RF2)
    End Function

    ''' <summary>
    ''' O nome do ficheiro (DIR2 = 0) ou da pasta (DIR2 = 1) quando existe; "" em qualquer outro caso.
    ''' </summary>
    Public Function DIREC(ByVal DIR1 As String, Optional ByVal DIR2 As Integer = 0) As String
        Try
            If DIR2 = 0 And IO.File.Exists(DIR1) Then Return IO.Path.GetFileName(DIR1)
            If DIR2 = 1 And IO.Directory.Exists(DIR1) Then Return DIR1
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Os ficheiros de projecto guardam os números com "."; devolve-os com o separador da máquina.
    ''' </summary>
    Public Function OPENVIRGULA(ByVal OV1 As String) As String
        If IsNothing(OV1) Then Return ""
        If ENumerico(Replace(OV1, ".", SEPARADOR)) Then Return Replace(OV1, ".", SEPARADOR)
        Return OV1
    End Function

    ''' <summary>
    ''' Uma linha de resultados são números com "." unidos por "#"; cada campo numérico passa ao
    ''' separador da máquina.
    ''' </summary>
    Public Function PVIRGULA(ByVal PV1 As String) As String
        Dim CAMPOS() As String = Split(PV1, "#")
        For K As Integer = 0 To UBound(CAMPOS)
            If Double.TryParse(CAMPOS(K), Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, Nothing) Then CAMPOS(K) = Replace(CAMPOS(K), ".", SEPARADOR)
        Next
        Return Join(CAMPOS, "#")
    End Function

    ''' <summary>
    ''' A ordem de grandeza dos dois primeiros algarismos significativos de FA1.
    ''' </summary>
    Public Function FA(ByVal FA1 As Double) As Double
        If FA1 = 0 Then Return 1
        Return 10 ^ (Math.Floor(Math.Log10(Math.Abs(FA1))) - 1)
    End Function

    ''' <summary>
    ''' Arredonda RO1 para longe de zero, em múltiplos de RO2: RONDA(0.01234, FA(0.01234)) = 0.013.
    ''' </summary>
    Public Function RONDA(ByVal RO1 As Double, ByVal RO2 As Double) As Double
        Return Math.Sign(RO1) * Math.Ceiling(Math.Round(Math.Abs(RO1) / RO2, 9)) * RO2
    End Function

    Public Function TITULAR(ByVal TI1 As String) As String
        Return "Radyss" & TIPOFUNCIONAMENTO & " - " & IO.Path.GetFileName(TI1)
    End Function

    ''' <summary>
    ''' Codificação dos valores dos ficheiros de projecto e do registo: com GRAVA codifica, sem
    ''' GRAVA descodifica, com a chave CONTADOR. Com C_EXEMPLO a linha leva também o indicador do
    ''' exemplo. Uma linha que não se descodifica dá "".
    ''' </summary>
    Public Function Crypt(ByVal CR1 As String) As String
        Dim BYTES() As Byte
        Dim CHAVE As Integer = CInt(CONTADOR * 1000) Mod 65521
        If GRAVA Then
            If C_EXEMPLO Then CR1 = IIf(TESTAR_VEXEMPLO(True), "1", "0") & CR1
            If CR1 = "" Then Return ""
            BYTES = System.Text.Encoding.UTF8.GetBytes(CR1)
            Crypt = ""
            For K As Integer = 0 To UBound(BYTES)
                CHAVE = (CHAVE * 75 + 74) Mod 65537
                Crypt &= (BYTES(K) Xor (CHAVE And 255)).ToString("X2")
            Next
        Else
            If IsNothing(CR1) Then Return ""
            If Len(CR1) Mod 2 = 1 Or Not System.Text.RegularExpressions.Regex.IsMatch(CR1, "^[0-9A-F]*$") Then Return ""
            ReDim BYTES(Len(CR1) \ 2 - 1)
            For K As Integer = 0 To UBound(BYTES)
                CHAVE = (CHAVE * 75 + 74) Mod 65537
                BYTES(K) = Convert.ToByte(Mid(CR1, 2 * K + 1, 2), 16) Xor (CHAVE And 255)
            Next
            Crypt = System.Text.Encoding.UTF8.GetString(BYTES)
            If C_EXEMPLO And Crypt <> "" Then
                FAZER_VEXEMPLO(LEFTF(Crypt, 1) = "1")
                Crypt = Mid(Crypt, 2)
            End If
        End If
    End Function

    Public Sub FAZER_VEXEMPLO(ByVal FV1 As Boolean)
        VEXEMPLO = FV1
    End Sub

    Public Sub FALSEAR_VEXEMPLO()
        VEXEMPLO = False
    End Sub

    Public Function TESTAR_VEXEMPLO(ByVal TV1 As Boolean) As Boolean
        Return VEXEMPLO = TV1
    End Function

    ''' <summary>
    ''' Carrega TX com os textos da língua LINGUAi ("i") ou LINGUAf ("f"), do ficheiro
    ''' Languages\Text[língua].lng, lido como CAPTIONAR lê o seu: a primeira linha não conta.
    ''' </summary>
    Public Sub LINGUAR(ByVal LI1 As String)
        Dim LINGUA As String = IIf(LI1 = "i", LINGUAi, LINGUAf)
        LINGUA = Replace(Replace(Replace(Replace(LINGUA, "ç", "c"), "ê", "e"), " (", ""), ")", "")
        If LINGUA <> "Francais" And LINGUA <> "Espanol" And LINGUA <> "Portugues" And LINGUA <> "PortuguesBrasil" And LINGUA <> "Italiano" And LINGUA <> "Deutsche" Then LINGUA = "English"
        Dim FICHEIRO As String = My.Application.Info.DirectoryPath & DS & "Languages" & DS & "Text" & LINGUA & ".lng"
        ReDim TX(75)
        If DIREC(FICHEIRO, 0) = "" Then Exit Sub
        Dim LEITOR As New IO.StreamReader(FICHEIRO, System.Text.Encoding.Default)
        LEITOR.ReadLine()
        For K As Integer = 1 To UBound(TX)
            If LEITOR.Peek() < 0 Then Exit For
            TX(K) = LEITOR.ReadLine
        Next
        LEITOR.Close()
    End Sub

    ''' <summary>
    ''' Pergunta ao servidor de licenças se há uma licença activa.
    ''' </summary>
    Public Function CHECK_PARKOU() As Boolean
        PARKOU = SERVIDOR.LICENCA_ACTIVA()
        Return PARKOU
    End Function

    ''' <summary>
    ''' Reserva o crédito de FR2 casos. O exemplo não gasta crédito; sem licença nada mais passa.
    ''' </summary>
    Public Function FREEZAR(ByVal FR1 As Integer, ByVal FR2 As Long) As Boolean
        If TESTAR_VEXEMPLO(True) Then Return True
        If Not PARKOU Then Return False
        Return SERVIDOR.RESERVAR(FR1, FR2)
    End Function

    ''' <summary>
    ''' Cobra os PA2 casos calculados, nas mesmas condições de FREEZAR.
    ''' </summary>
    Public Function PAGAR(ByVal PA1 As Integer, ByVal PA2 As Long) As Boolean
        If TESTAR_VEXEMPLO(True) Then Return True
        If Not PARKOU Then Return False
        Return SERVIDOR.COBRAR(PA1, PA2)
    End Function

    Public Sub LOGOUTAR()
        SERVIDOR.TERMINAR()
        PARKOU = False
    End Sub

End Module
