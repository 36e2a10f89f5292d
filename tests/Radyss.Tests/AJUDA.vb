Option Compare Text

''' <summary>
''' Responde às caixas de mensagem e aos diálogos do programa durante os testes e guarda os seus
''' textos.
''' </summary>
Public Module AJUDA

    Public RESPOSTAS As New Queue(Of String)
    Public MENSAGENS As New List(Of String)
    Private WithEvents RELOGIO As New Timer With {.Interval = 50}

    ''' <summary>Arranca o programa como Sub Main e mostra FORM_A.</summary>
    Public Function ABRIR() As FORM_A
        ABRIR = MODULO1.CRIAR_FORM_A()
        ABRIR.Show()
        Application.DoEvents()
        MENSAGENS.Clear()
        RESPOSTAS.Clear()
        RELOGIO.Start()
    End Function

    Public Sub RESPONDER(ByVal ParamArray RE1() As String)
        For Each R As String In RE1
            RESPOSTAS.Enqueue(R)
        Next
    End Sub

    ''' <summary>
    ''' A janela aberta por cima de FORM_A recebe a resposta seguinte: o texto do botão a carregar,
    ''' ou o ficheiro a escolher num diálogo de ficheiros.
    ''' </summary>
    Private Sub RELOGIO_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RELOGIO.Tick
        Dim ABERTAS As New List(Of Form)
        For Each F As Form In Application.OpenForms
            If F.Visible And Not TypeOf F Is FORM_A Then ABERTAS.Add(F)
        Next
        If ABERTAS.Count = 0 Then Exit Sub
        Dim JANELA As Form = ABERTAS(ABERTAS.Count - 1)
        Dim CAMPO As Reflection.FieldInfo = JANELA.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        MENSAGENS.Add(If(CAMPO Is Nothing, JANELA.Name, CStr(CAMPO.GetValue(JANELA))))
        Dim RESPOSTA As String = If(RESPOSTAS.Count > 0, RESPOSTAS.Dequeue(), "OK")
        If JANELA.GetType.Name = "DialogForm" Then
            For Each C As Control In JANELA.Controls
                If C.GetType Is GetType(ComboBox) Then C.Text = RESPOSTA
            Next
            RESPOSTA = IIf(JANELA.Text = "Save As", "Save", "Open")
        End If
        For Each C As Control In JANELA.Controls
            If TypeOf C Is Button And Replace(C.Text, "&", "") = RESPOSTA Then CType(C, Button).PerformClick() : Exit Sub
        Next
    End Sub

End Module
