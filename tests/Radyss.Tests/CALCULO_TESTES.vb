Option Compare Text

Public Class CALCULO_TESTES

    <Fact>
    Public Sub O_EXEMPLO_CALCULA_SEM_LICENCA()
        Dim F As FORM_A = ABRIR()
        Dim FICHEIRO As String = COPIA_EXEMPLO()
        ABRIR_PROJECTO(F, FICHEIRO)
        ' Decoding the example project's lines through Crypt sets the example flag, which lets
        ' FREEZAR and PAGAR pass without a licence.
        Assert.True(TESTAR_VEXEMPLO(True))
        Assert.Equal(Color.Blue, F.LX.ForeColor)
        MENSAGENS.Clear()
        ' The three answers go, in order, to the windows the calculation opens; MENSAGENS(1) and
        ' MENSAGENS(2) hold the second and third of their texts.
        RESPONDER("Yes", "OK", "OK")
        F.BCALCULATE.PerformClick()
        Assert.Contains(TX(28), MENSAGENS(1))
        Assert.StartsWith(TX(48), MENSAGENS(2))
        For Each FIM As String In {"d1", "m1", "a1", "d2", "m2", "a2", "t"}
            Assert.True(IO.File.Exists(FICHEIRO & FIM), FIM)
        Next
        Dim LINHAS() As String = IO.File.ReadAllLines(FICHEIRO & "d1")
        Assert.Equal("§", LINHAS(0))
        Assert.Equal("1#200", LINHAS(1))
        F.Hide()
    End Sub

    <Fact>
    Public Sub UM_COMBOIO_NAO_CALCULADO_NAO_DESLOCA_AS_COLUNAS_V_Y()
        Dim F As FORM_A = ABRIR()
        ABRIR_PROJECTO(F, COPIA_EXEMPLO())
        ' The first train is left out of the calculation and checked again afterwards. The results
        ' table must still give three columns, with Train B's name in column 2, row 1.
        F.LCX.SetItemChecked(0, False)
        RESPONDER("Yes", "OK", "OK")
        F.BCALCULATE.PerformClick()
        F.LCX.SetItemChecked(0, True)
        F.INICIO.SelectedIndex = 6
        F.VYC1X.Checked = True : F.VYVMAXX.Checked = True : F.VYVMINX.Checked = True
        F.BVY.PerformClick()
        Assert.Equal(3, F.TVY.Columns.Count)
        Assert.Equal("Train B", CStr(F.TVY.Item(2, 1).Value))
        F.Hide()
    End Sub

    <Fact>
    Public Sub SEM_LICENCA_OUTRO_PROJECTO_E_RECUSADO()
        Dim F As FORM_A = ABRIR()
        PREENCHER(F)
        NOME_ACTUAL = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".radyss")
        RESPONDER("OK")
        F.BCALCULATE.PerformClick()
        Assert.Equal(TX(64), MENSAGENS(0))
        Assert.False(IO.File.Exists(NOME_ACTUAL & "d1"))
        ' PARKOU is False here and the project is not the example, so FREEZAR and PAGAR must
        ' refuse too.
        Assert.False(CHECK_PARKOU())
        Assert.False(FREEZAR(1, 10))
        Assert.False(PAGAR(1, 10))
        F.Hide()
    End Sub

End Class
