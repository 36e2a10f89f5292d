Option Compare Text

''' <summary>
''' Responde às caixas de mensagem do programa durante os testes e guarda os seus textos.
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

    Private Sub RELOGIO_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RELOGIO.Tick
        For Each F As Form In Application.OpenForms
            If F.GetType.Name = "MessageBoxForm" And F.Visible Then
                MENSAGENS.Add(CStr(F.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)))
                Dim RESPOSTA As String = If(RESPOSTAS.Count > 0, RESPOSTAS.Dequeue(), "OK")
                For Each C As Control In F.Controls
                    If TypeOf C Is Button And Replace(C.Text, "&", "") = RESPOSTA Then CType(C, Button).PerformClick()
                Next
                Exit For
            End If
        Next
    End Sub

End Module
