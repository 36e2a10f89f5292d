Option Compare Text

''' <summary>
''' Introduz um projecto no formulário, como um utilizador o faria: dois comboios, o vão, as
''' velocidades e os dois casos.
''' </summary>
Public Module PROJECTO

    Public Sub PREENCHER(ByVal F As FORM_A)
        ' ESTA_ABRIR stays True while the fields are set, so the form does not react to each
        ' value. After it is lowered, the table, train and checkbox routines run once, in this
        ' order.
        ESTA_ABRIR = True
        F.LX.Value = 2000 : F.NSX.Value = 5 : F.PIDMX.Value = 100 : F.PIAX.Value = 200 : F.PALX.Value = 1
        F.VMAXX.Value = 300 : F.VMINX.Value = 200 : F.IVAX.Value = 50
        F.EX2.Value = 34000 : F.IX2.Value = 200000000 : F.MUCX2.Value = 30000 : F.AX2.Value = 0.02D
        F.ADX.Checked = True : F.AMX.Checked = True : F.AAX.Checked = True
        COMBOIO_N(F, 1, "Train A", 100, 350, {170, 170, 170, 170}, {0, 2.5, 17.5, 20})
        COMBOIO_N(F, 2, "Train B", 150, 300, {200, 200, 200, 200, 200, 200}, {0, 2.6, 14, 16.6, 19.2, 21.8})
        ESTA_ABRIR = False
        F.VIRGULARTABELAS()
        F.VERIFICARCOMBOIO()
        F.CHECKBOXESTEXT()
        ' Items 0 and 1 are the two trains just entered.
        F.LCX.SetItemChecked(0, True)
        F.LCX.SetItemChecked(1, True)
    End Sub

    ''' <summary>
    ''' Train N uses columns (N-1)*3+2 and +3: row 2 holds the name, row 4 the minimum and maximum
    ''' speed, and rows from 6 each load with its position. For N=2 the name lands in (5,2). CARGAS
    ''' and POSICOES must be the same length, and CStr writes the numbers in the current culture.
    ''' </summary>
    Public Sub COMBOIO_N(ByVal F As FORM_A, ByVal N As Integer, ByVal NOME As String, ByVal VMIN As Double, ByVal VMAX As Double, ByVal CARGAS() As Double, ByVal POSICOES() As Double)
        F.COMBOIOS.Item((N - 1) * 3 + 2, 2).Value = NOME
        F.COMBOIOS.Item((N - 1) * 3 + 2, 4).Value = CStr(VMIN)
        F.COMBOIOS.Item((N - 1) * 3 + 3, 4).Value = CStr(VMAX)
        For K As Integer = 0 To UBound(CARGAS)
            F.COMBOIOS.Item((N - 1) * 3 + 2, 6 + K).Value = CStr(CARGAS(K))
            F.COMBOIOS.Item((N - 1) * 3 + 3, 6 + K).Value = CStr(POSICOES(K))
        Next
    End Sub

    ''' <summary>Grava o projecto do formulário com SAVERAD.</summary>
    Public Sub GRAVAR(ByVal F As FORM_A, ByVal FICHEIRO As String)
        ' SAVERAD writes through this writer in Encoding.Default, and closing it flushes the file.
        Dim ESCRITOR As New IO.StreamWriter(FICHEIRO, False, System.Text.Encoding.Default)
        F.SAVERAD(ESCRITOR)
        ESCRITOR.Close()
    End Sub

    ''' <summary>Abre um projecto com BOPEN, escolhendo FICHEIRO no diálogo.</summary>
    Public Sub ABRIR_PROJECTO(ByVal F As FORM_A, ByVal FICHEIRO As String)
        ' Answers are queued before the click: first the file name for the open dialog, then OK
        ' for the message that follows.
        RESPONDER(FICHEIRO, "OK")
        F.BOPEN.PerformClick()
    End Sub

    ''' <summary>Uma cópia do exemplo numa pasta nova.</summary>
    Public Function COPIA_EXEMPLO() As String
        Dim PASTA As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(PASTA)
        ' A new random folder per call lets each test change its own copy, with result files
        ' written beside it.
        COPIA_EXEMPLO = IO.Path.Combine(PASTA, "Example.radyss")
        IO.File.Copy(IO.Path.Combine(My.Application.Info.DirectoryPath, "Examples", "Example.radyss"), COPIA_EXEMPLO)
    End Function

End Module
