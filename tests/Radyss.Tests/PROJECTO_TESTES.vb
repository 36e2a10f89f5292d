Option Compare Text

Public Class PROJECTO_TESTES

    ''' <summary>
    ''' Each call returns a path in a new empty folder, so saves from different tests never meet.
    ''' </summary>
    Private Shared Function FICHEIRO_NOVO() As String
        Dim PASTA As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(PASTA)
        Return IO.Path.Combine(PASTA, "Projecto.radyss")
    End Function

    <Fact>
    Public Sub UM_PROJECTO_GRAVADO_ABRE_IGUAL()
        Dim F As FORM_A = ABRIR()
        PREENCHER(F)
        ' CAS2, NTRX and the three CP cells get chosen values, so the reload checks that each is
        ' saved and read back.
        F.CAS2.Checked = False
        F.NTRX.Value = 3
        F.CP.Item(1, 1).Value = "0.25" : F.CP.Item(1, 2).Value = "0.5" : F.CP.Item(1, 3).Value = "0.25"
        Dim FICHEIRO As String = FICHEIRO_NOVO()
        RESPONDER(FICHEIRO)
        F.BSAVE.PerformClick()
        ' The train name must not appear as plain text in the saved file.
        Assert.DoesNotContain("Train A", IO.File.ReadAllText(FICHEIRO))
        F.Hide()

        Dim G As FORM_A = ABRIR()
        ABRIR_PROJECTO(G, FICHEIRO)
        Assert.Equal(TX(32), MENSAGENS(MENSAGENS.Count - 1))
        Assert.Equal(2000D, G.LX.Value)
        Assert.Equal(34000D, G.EX2.Value)
        Assert.False(G.CAS2.Checked)
        Assert.Equal(3D, G.NTRX.Value)
        Assert.Equal(0.5, CDbl(G.CP.Item(1, 2).Value))
        Assert.Equal("Train B", CStr(G.COMBOIOS.Item(5, 2).Value))
        ' Train B's six axles fill rows 6 to 11 of column 6, so 21.8 is its last position.
        Assert.Equal(21.8, CDbl(G.COMBOIOS.Item(6, 11).Value))
        Assert.True(G.LCX.GetItemChecked(0) And G.LCX.GetItemChecked(1) And Not G.LCX.GetItemChecked(2))
        Assert.False(TESTAR_VEXEMPLO(True))
        G.Hide()
    End Sub

    <Fact>
    Public Sub CRYPT_DEVOLVE_O_TEXTO_E_O_INDICADOR_DO_EXEMPLO()
        ' Crypt encodes while GRAVA is True and decodes while it is False, and an empty string
        ' stays empty. The round trip needs the same CONTADOR: with 7464 the text does not come
        ' back.
        CONTADOR = 6808
        GRAVA = True
        Dim CODIGO As String = Crypt("Português (Brasil)")
        Assert.DoesNotContain("Portugu", CODIGO)
        Assert.Equal("", Crypt(""))
        GRAVA = False
        Assert.Equal("Português (Brasil)", Crypt(CODIGO))
        CONTADOR = 7464
        Assert.NotEqual("Português (Brasil)", Crypt(CODIGO))

        FAZER_VEXEMPLO(True)
        ' Text encoded with C_EXEMPLO set must still decode after FALSEAR_VEXEMPLO.
        ' FAZER_VEXEMPLO(False) resets the state at the end.
        GRAVA = True : C_EXEMPLO = True
        CODIGO = Crypt("True")
        FALSEAR_VEXEMPLO()
        GRAVA = False
        Assert.Equal("True", Crypt(CODIGO))
        C_EXEMPLO = False
        Assert.True(TESTAR_VEXEMPLO(True))
        FAZER_VEXEMPLO(False)
    End Sub

    <Fact>
    Public Sub UMA_LINHA_ESTRAGADA_DEIXA_O_CAMPO_COMO_ESTAVA()
        Dim F As FORM_A = ABRIR()
        Dim FICHEIRO As String = FICHEIRO_NOVO()
        ' K counts lines from zero. The line after the first 2 + (columns-1)*(rows-1) lines
        ' becomes #damaged#, and then LX must keep its value while NSX still loads as 5.
        IO.File.WriteAllLines(FICHEIRO, IO.File.ReadAllLines(COPIA_EXEMPLO()).Select(Function(L, K) If(K = 2 + (F.COMBOIOS.Columns.Count - 1) * (F.COMBOIOS.Rows.Count - 1), "#damaged#", L)))
        Dim LX As Decimal = F.LX.Value
        ABRIR_PROJECTO(F, FICHEIRO)
        Assert.Equal(LX, F.LX.Value)
        Assert.Equal(5D, F.NSX.Value)
        F.Hide()
    End Sub

End Class
