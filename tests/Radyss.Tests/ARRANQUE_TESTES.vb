Option Compare Text

Public Class ARRANQUE_TESTES

    <Fact>
    Public Sub O_PROGRAMA_ARRANCA_COM_A_LISTA_DE_COMBOIOS()
        ' With GRAVA True and CONTADOR 7464, Crypt encodes with the same key CRIAR_FORM_A uses to
        ' decode key "7", so DIRACTUAL must come back as the temp path.
        GRAVA = True
        CONTADOR = 7464
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\_QuateLin\Radyss", "7", Crypt(IO.Path.GetTempPath()))
        DIRACTUAL = ""
        Dim F As FORM_A = ABRIR()
        Assert.Equal(IO.Path.GetTempPath(), DIRACTUAL)
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\_QuateLin")
        Assert.StartsWith("Radyss", F.Text)
        Assert.Equal(50, F.LCX.Items.Count)
        Assert.Equal(7, F.INICIO.TabPages.Count)
        F.Hide()
    End Sub

    <Fact>
    Public Sub F4_ABRE_ACERCA()
        Dim F As FORM_A = ABRIR()
        RESPONDER("OK")
        ' OnKeyDown is protected, so it is invoked by reflection. The About window's name becomes
        ' the first entry in MENSAGENS.
        F.GetType.GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {New KeyEventArgs(Keys.F4)})
        Assert.Equal("About", MENSAGENS(0))
        F.Hide()
    End Sub

End Class
