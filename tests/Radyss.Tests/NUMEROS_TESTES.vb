Option Compare Text

Imports System.Globalization
Imports System.Threading

Public Class NUMEROS_TESTES

    ''' <summary>
    ''' VERIFICAR_SEPARADORES(True) runs after every culture change, so the assertions that follow
    ''' see the separator of the culture just set.
    ''' </summary>
    Private Shared Sub CULTURA(ByVal NOME As String)
        Thread.CurrentThread.CurrentCulture = New CultureInfo(NOME)
        VERIFICAR_SEPARADORES(True)
    End Sub

    ''' <summary>Escreve TEXTO numa célula da tabela de comboios como o utilizador.</summary>
    Private Shared Function EDITAR(ByVal F As FORM_A, ByVal COLUNA As Integer, ByVal LINHA As Integer, ByVal TEXTO As String) As String
        ' Visiting cell (1,2) first makes the move to the target a real change of current cell.
        ' Two edits of the same cell in a row therefore each start fresh.
        F.COMBOIOS.CurrentCell = F.COMBOIOS.Item(1, 2)
        F.COMBOIOS.CurrentCell = F.COMBOIOS.Item(COLUNA, LINHA)
        F.COMBOIOS.BeginEdit(True)
        F.COMBOIOS.EditingControl.Text = TEXTO
        ' Flagging the cell dirty before EndEdit lets the grid commit and validate the text. The
        ' value returned is what the form kept, which can differ from TEXTO.
        F.COMBOIOS.NotifyCurrentCellDirty(True)
        F.COMBOIOS.EndEdit()
        Return CStr(F.COMBOIOS.Item(COLUNA, LINHA).Value)
    End Function

    <Fact>
    Public Sub ENUMERICO_SO_ACEITA_O_SEPARADOR_DA_MAQUINA()
        Try
            CULTURA("en-US")
            Assert.False(VIRGULA())
            ' Under en-US a sign, a missing leading digit and leading zeros are accepted. A comma,
            ' two dots, empty or Nothing, an exponent and letters are not.
            Assert.True(ENumerico("-1.5") And ENumerico("+.5") And ENumerico("007"))
            Assert.False(ENumerico("1,5") Or ENumerico("1.2.3") Or ENumerico("") Or ENumerico(Nothing) Or ENumerico("1e3") Or ENumerico("a"))
            CULTURA("pt-PT")
            Assert.True(VIRGULA())
            Assert.True(ENumerico("1,5"))
            Assert.False(ENumerico("1.5"))
            Assert.Equal("0,25", OPENVIRGULA("0.25"))
            Assert.Equal("True", OPENVIRGULA("True"))
            Assert.Equal("", OPENVIRGULA(Nothing))
            ' Each #-separated field is handled alone: the name and V=200 stay, 2.5 becomes 2,5
            ' and -1.3E-05 becomes -1,3E-05.
            Assert.Equal("Train A#V=200#2,5#-1,3E-05", PVIRGULA("Train A#V=200#2.5#-1.3E-05"))
            ' Under pt-PT, CDbl reads the converted -1,3E-05 back as -0.000013.
            Assert.Equal(-0.000013, CDbl(Split(PVIRGULA("2.5#-1.3E-05"), "#")(1)))
        Finally
            ' Restoring en-US in Finally keeps a failed assertion from leaving pt-PT on the thread
            ' for other tests.
            CULTURA("en-US")
        End Try
    End Sub

    <Fact>
    Public Sub LEFTF_RIGHTF_DIREC_E_TITULAR()
        Assert.Equal("", LEFTF(Nothing, 2))
        Assert.Equal("", RIGHTF("abc", -1))
        Assert.Equal("bc", RIGHTF("abc", 2))
        Assert.Equal("Radyss - P.radyss", TITULAR(IO.Path.Combine(IO.Path.GetTempPath(), "P.radyss")))
        Dim FICHEIRO As String = IO.Path.GetTempFileName()
        Assert.Equal(IO.Path.GetFileName(FICHEIRO), DIREC(FICHEIRO))
        ' Mode 1 gives a value only for the existing folder, not for the temporary file. A missing
        ' file, an empty path and invalid characters also give an empty string.
        Assert.Equal("", DIREC(FICHEIRO, 1))
        Assert.NotEqual("", DIREC(IO.Path.GetTempPath(), 1))
        Assert.Equal("", DIREC(FICHEIRO & "x", 0))
        Assert.Equal("", DIREC("", 0))
        Assert.Equal("", DIREC("a<>|*?" & Chr(0), 0))
    End Sub

    <Fact>
    Public Sub RONDA_AFASTA_DE_ZERO_COM_DOIS_ALGARISMOS()
        ' Two significant digits are kept, rounding away from zero. So 0.01234 goes up to 0.013
        ' rather than down to 0.012, and -0.456 goes to -0.46.
        Assert.Equal(0.013, RONDA(0.01234, FA(0.01234)), 12)
        Assert.Equal(-0.46, RONDA(-0.456, FA(-0.456)), 12)
        Assert.Equal(10.0, RONDA(10, FA(10)), 12)
        Assert.Equal(0.0, RONDA(0, FA(0)))
    End Sub

    <Fact>
    Public Sub A_TABELA_DE_COMBOIOS_CORRIGE_O_QUE_SE_ESCREVE()
        Dim F As FORM_A = ABRIR()
        F.INICIO.SelectedIndex = 1
        ' Unchecking LOCA makes the train table editable, since COMBOIOS.ReadOnly follows
        ' LOCA.Checked.
        F.LOCA.Checked = False
        Dim S As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' A trailing separator is dropped, leading zeros go, and a bare separator gains a 0. Text
        ' that is not a number is refused, leaving 0.5 from the edit before.
        Assert.Equal("12", EDITAR(F, 2, 4, "12" & S))
        Assert.Equal("7", EDITAR(F, 2, 4, "007"))
        Assert.Equal("0" & S & "5", EDITAR(F, 2, 4, S & "5"))
        Assert.Equal("0" & S & "5", EDITAR(F, 2, 4, "abc"))
        EDITAR(F, 2, 4, "100")
        EDITAR(F, 3, 4, "200")
        ' With the maximum at 200, a minimum of 250 is refused and 100 stays.
        Assert.Equal("100", EDITAR(F, 2, 4, "250"))
        COMBOIO_N(F, 1, Nothing, 100, 200, {12, 12}, {2, 8.5})
        EDITAR(F, 2, 2, "Train C")
        ' Naming the train runs the check: positions 2 and 8.5 become relative to the first,
        ' leaving 6.5 in row 7.
        Assert.Equal(6.5, CDbl(F.COMBOIOS.Item(3, 7).Value))
        Assert.Equal(TX(33), CStr(F.COMBOIOS.Item(3, 2).Value))
        Assert.True(F.GRAF1.Visible)
        Assert.Equal(2, F.GRAF1.Series.Count)
        Assert.Equal("1_Train C", F.LCX.Items(0).ToString)
        COMBOIO_N(F, 1, "Train C", 100, 200, {12, 20}, {3, 3})
        EDITAR(F, 2, 4, "100")
        ' Two loads at the same position 3 are both kept, as 12 and 20.
        Assert.Equal({"12", "20"}, {CStr(F.COMBOIOS.Item(2, 6).Value), CStr(F.COMBOIOS.Item(2, 7).Value)})
        F.Hide()
    End Sub

    <Fact>
    Public Sub AS_TRAVESSAS_NAO_ESCREVEM_NA_CELULA_DO_COMBOIO_EM_EDICAO()
        Dim F As FORM_A = ABRIR()
        ABRIR_PROJECTO(F, COPIA_EXEMPLO())
        F.INICIO.SelectedIndex = 1
        F.LOCA.Checked = False
        F.COMBOIOS.Focus()
        F.COMBOIOS.CurrentCell = F.COMBOIOS.Item(3, 7)
        F.COMBOIOS.BeginEdit(True)
        F.NTRX.Value = 3
        F.CP.Focus()
        F.CP.CurrentCell = F.CP.Item(1, 1)
        ' The cell in edit must keep 2.5, and its train status must stay OK, after NTRX changes
        ' and focus moves to CP.
        Assert.Equal(2.5, CDbl(F.COMBOIOS.Item(3, 7).Value))
        Assert.Equal("OK", CStr(F.COMBOIOS.Item(3, 2).Value))
        F.Hide()
    End Sub

    <Fact>
    Public Sub UM_VALOR_ERRADO_FICA_ROSA_E_O_CALCULO_E_RECUSADO()
        Dim F As FORM_A = ABRIR()
        Dim FICHEIRO As String = COPIA_EXEMPLO()
        ABRIR_PROJECTO(F, FICHEIRO)
        MENSAGENS.Clear()
        F.LX.Text = "20a"
        RESPONDER("Yes", "OK")
        ' Yes and OK answer the prompts of the calculation. The bad LX text must turn the field
        ' pink, the second message must be TX(26), and no d1 results file may be written.
        F.BCALCULATE.PerformClick()
        Assert.Equal(Color.Pink, F.LX.BackColor)
        Assert.Equal(TX(26), MENSAGENS(1))
        Assert.False(IO.File.Exists(FICHEIRO & "d1"))
        F.Hide()
    End Sub

    <Fact>
    Public Sub AS_UNIDADES_IMPERIAIS_CONVERTEM_OS_VALORES()
        Dim F As FORM_A = ABRIR()
        PREENCHER(F)
        RESPONDER("Yes")
        ' Switching to UNIT2 converts what is already entered: LX 2000 becomes 787, Train A's
        ' minimum speed 100 becomes 62.1 and its 170 load becomes 38.22.
        F.UNIT2.Checked = True
        Assert.Equal(787D, F.LX.Value)
        Assert.Equal(62.1, CDbl(F.COMBOIOS.Item(2, 4).Value))
        Assert.Equal(38.22, CDbl(F.COMBOIOS.Item(2, 6).Value))
        ' IndexOf counts from zero and Mid from one, so adding 1 starts the cut at the bracket
        ' itself.
        Assert.Equal("[miles/h]", Mid(F.Label3.Text, F.Label3.Text.IndexOf("[") + 1))
        F.Hide()
    End Sub

End Class
