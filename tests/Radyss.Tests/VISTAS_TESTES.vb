Option Compare Text

''' <summary>O exemplo calculado uma vez pelo próprio programa, para todas as vistas.</summary>
Public Class EXEMPLO_CALCULADO
    Public ReadOnly F As FORM_A
    Public ReadOnly FICHEIRO As String

    ''' <summary>
    ''' xUnit builds this once for VISTAS_TESTES, so the example is opened and calculated a single
    ''' time. Every test then shares this form and its result files. Yes, OK, OK answer the
    ''' calculation's prompts.
    ''' </summary>
    Public Sub New()
        F = ABRIR()
        FICHEIRO = COPIA_EXEMPLO()
        ABRIR_PROJECTO(F, FICHEIRO)
        RESPONDER("Yes", "OK", "OK")
        F.BCALCULATE.PerformClick()
    End Sub

    ''' <summary>O campo K da linha LINHA do primeiro bloco do ficheiro de resultados FIM.</summary>
    Public Function VALOR(ByVal FIM As String, ByVal LINHA As Integer, ByVal K As Integer) As Double
        ' LINHA and K count from zero, and the field is parsed with the invariant culture,
        ' whatever the thread culture is.
        Return Double.Parse(Split(IO.File.ReadAllLines(FICHEIRO & FIM)(LINHA), "#")(K), Globalization.CultureInfo.InvariantCulture)
    End Function
End Class

Public Class VISTAS_TESTES
    Implements IClassFixture(Of EXEMPLO_CALCULADO)

    Private ReadOnly E As EXEMPLO_CALCULADO
    Private ReadOnly F As FORM_A

    ''' <summary>
    ''' A new instance is made for each test while the form is shared. So the form is shown again
    ''' and both queues are cleared, letting MENSAGENS indices start at 0.
    ''' </summary>
    Public Sub New(ByVal EXEMPLO As EXEMPLO_CALCULADO)
        E = EXEMPLO
        F = EXEMPLO.F
        F.Show()
        MENSAGENS.Clear()
        RESPOSTAS.Clear()
    End Sub

    Private Shared Sub EVENTO(ByVal C As Control, ByVal NOME As String)
        ' The control's protected handler, such as OnDoubleClick, is invoked through reflection to
        ' raise the event without mouse input.
        C.GetType.GetMethod(NOME, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(C, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub AS_TABELAS_MOSTRAM_OS_RESULTADOS_E_EXPORTAM_EM_CSV()
        F.INICIO.SelectedIndex = 2
        F.RC1X.Checked = False : F.RC2X.Checked = False
        ' With RC1X and RC2X both off, the first message must be TX(54).
        F.BTABELAS.PerformClick()
        Assert.Equal(TX(54), MENSAGENS(0))
        F.RMX.Checked = True : F.RC2X.Checked = True
        F.BTABELAS.PerformClick()
        Assert.True(F.RESULT.Visible)
        ' The grid shows values in Scientific format, so the expected value goes through the same
        ' Format.
        Assert.Equal(Format(E.VALOR("m2", 5, 1), "Scientific"), F.RESULT.Item(1, 3).Value)
        Dim CSV As String = IO.Path.GetTempFileName() & ".csv"
        RESPONDER(CSV)
        F.EXPCSV.PerformClick()
        Dim LINHAS() As String = IO.File.ReadAllLines(CSV)
        Assert.Equal(F.RESULT.Rows.Count, LINHAS.Length)
        ' Prefixing "" turns an empty cell's Nothing into an empty string. Cells that contain a
        ' comma are expected inside double quotes.
        Dim CELULAS = Enumerable.Range(0, F.RESULT.Columns.Count).Select(Function(K) "" & CStr(F.RESULT.Item(K, 3).Value))
        Assert.Equal(String.Join(",", CELULAS.Select(Function(C) If(C.Contains(","), Chr(34) & C & Chr(34), C))), LINHAS(3))
    End Sub

    <Fact>
    Public Sub O_FILME_PASSA_TODOS_OS_INSTANTES()
        F.INICIO.SelectedIndex = 3
        ' The last instant and the smallest VMAXX3 are chosen, and the last column's time in row
        ' 1, with two decimals and " s", must end the chart title.
        F.SBTIME.Value = F.SBTIME.Maximum
        F.FC1X.Checked = True
        F.VMAXX3.Value = F.VMAXX3.Minimum
        F.BFILME.PerformClick()
        Assert.True(F.TFILME.Visible)
        Assert.Equal(Format(E.VALOR("d1", 7, 2), "Scientific"), F.TFILME.Item(2, 5).Value)
        Assert.EndsWith(CDbl(F.TFILME.Item(F.TFILME.Columns.Count - 1, 1).Value).ToString("0.00") & " s", F.GFILME.Titles(0).Text)
    End Sub

    <Fact>
    Public Sub O_GRAFICO_T_Y_TEM_UMA_CURVA_POR_COMBOIO_E_VELOCIDADE()
        F.INICIO.SelectedIndex = 4
        F.YTC1X.Checked = True
        F.BYT.PerformClick()
        Assert.True(F.TYT.Visible)
        Assert.Equal(7, F.GYT.Series.Count)
        ' CDbl(Format(...)) rounds the file value to what Scientific shows before it is compared
        ' with point 2.
        Assert.Equal(CDbl(Format(E.VALOR("d1", 4 + CInt(F.NSX4.Value), 6), "Scientific")), F.GYT.Series(0).Points.PONTOS(2).Y)
        EVENTO(F.GYT, "OnDoubleClick")
        ' A double-click on the chart must leave an image on the clipboard.
        Assert.True(Clipboard.ContainsImage())
    End Sub

    <Fact>
    Public Sub O_GRAFICO_X_Y_DESENHA_OS_EXTREMOS_E_A_ENVOLVENTE()
        F.INICIO.SelectedIndex = 5
        F.XYC1X.Checked = True : F.XYVMINX.Checked = True
        F.BXY.PerformClick()
        Assert.Equal(7, F.GXY.Series.Count)
        Assert.Equal(CDbl(Format(E.VALOR("d1", 7, 2), "Scientific")), F.GXY.Series(0).Points.PONTOS(3).Y)
        F.XYAEX.Checked = True
        F.BXY.PerformClick()
        ' With XYAEX only two series remain, and the Y axis minimum must lie below point 3.
        Assert.Equal(2, F.GXY.Series.Count)
        Assert.True(F.GXY.ChartAreas("ChartArea1").AxisY.Minimum < F.GXY.Series(0).Points.PONTOS(3).Y)
    End Sub

    <Fact>
    Public Sub O_GRAFICO_V_Y_DESENHA_CADA_COMBOIO_E_O_RELATIVO()
        F.INICIO.SelectedIndex = 6
        F.VYC1X.Checked = True : F.VYVMAXX.Checked = True
        F.BVY.PerformClick()
        Assert.True(F.TVY.Visible)
        Assert.Equal(3, F.GVY.Series.Count)
        Assert.Equal(CDbl(Format(E.VALOR("d1", 4 + CInt(F.NSX6.Value), 1), "Scientific")), F.GVY.Series(0).Points.PONTOS(0).Y)
        F.RELAT.Checked = True
        F.BVY.PerformClick()
        ' RELAT makes the first point -1.0 to two decimals. It is unchecked again because the form
        ' is shared.
        Assert.Equal(-1.0, F.GVY.Series(0).Points.PONTOS(0).Y, 2)
        F.RELAT.Checked = False
    End Sub

    <Fact>
    Public Sub NAO_APAGAR_OS_RESULTADOS_DEIXA_A_PROTECCAO_COMO_ESTAVA()
        For Each ESTADO As Boolean In {True, False}
            ' ESTA_ABRIR sets LOCA without a prompt. Answering No to the toggle must then leave
            ' LOCA and the table's ReadOnly as they were, with one message and the d1 file kept.
            ESTA_ABRIR = True : F.LOCA.Checked = ESTADO : ESTA_ABRIR = False
            MENSAGENS.Clear() : RESPOSTAS.Clear()
            RESPONDER("No", "No")
            F.LOCA.Checked = Not ESTADO
            Assert.Equal(ESTADO, F.LOCA.Checked)
            Assert.Equal(ESTADO, F.COMBOIOS.ReadOnly)
            Assert.Equal(1, MENSAGENS.Count)
        Next
        Assert.True(IO.File.Exists(E.FICHEIRO & "d1"))
    End Sub

    <Fact>
    Public Sub O_DUPLO_CLIQUE_NA_LISTA_REPOE_OS_COMBOIOS_CALCULADOS()
        RESPONDER("No")
        ' Answering No must keep both trains checked after message TX(57), while Yes clears every
        ' check. The last line restores the checks for other tests.
        EVENTO(F.LCX, "OnDoubleClick")
        Assert.Equal(TX(57), MENSAGENS(0))
        Assert.True(F.LCX.GetItemChecked(0) And F.LCX.GetItemChecked(1))
        RESPONDER("Yes")
        EVENTO(F.LCX, "OnDoubleClick")
        Assert.Equal(0, F.LCX.CheckedItems.Count)
        F.LCX.SetItemChecked(0, True) : F.LCX.SetItemChecked(1, True)
    End Sub

End Class
