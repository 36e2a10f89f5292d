Option Compare Text

Public Class LINGUA_TESTES

    <Fact>
    Public Sub CADA_LINGUA_TRADUZ_CONTROLOS_E_MENSAGENS()
        Dim F As FORM_A = ABRIR()
        Assert.Equal("CALCULATE", F.BCALCULATE.Text)
        Assert.Equal("Name", CStr(F.COMBOIOS.Item(1, 2).Value))
        ' After each switch the English caption must be gone, and the header cells at columns 1
        ' and 3 of row 2 must equal TX(24) and TX(34) as they now stand. This shows the grid is
        ' refilled on every change, not only the first.
        For Each LINGUA As String In {"Espanol", "Français", "Italiano", "Português", "Português (Brasil)"}
            F.LINGUAPROG.Text = LINGUA
            Assert.NotEqual("CALCULATE", F.BCALCULATE.Text)
            Assert.NotEqual("Invalid", TX(34))
            Assert.Equal(TX(24), CStr(F.COMBOIOS.Item(1, 2).Value))
            Assert.Equal(TX(34), CStr(F.COMBOIOS.Item(3, 2).Value))
        Next
        Assert.Equal("Nome", CStr(F.COMBOIOS.Item(1, 2).Value))
        F.LINGUAPROG.Text = "English"
        F.Hide()
    End Sub

    <Fact>
    Public Sub A_LINGUA_GUARDADA_NO_REGISTO_VOLTA_AO_ARRANCAR()
        GRAVA = True
        CONTADOR = 6808
        ' The language is written through Crypt with GRAVA True and CONTADOR 6808, and the form
        ' must read it back when it opens.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\_QuateLin\Radyss", "6", Crypt("Français"))
        Dim F As FORM_A = ABRIR()
        Assert.Equal("Français", F.LINGUAPROG.Text)
        Assert.Equal("CALCULER", F.BCALCULATE.Text)
        F.LINGUAPROG.Text = "English"
        ' Removing the whole subkey keeps the stored language out of later tests.
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\_QuateLin")
        F.Hide()
    End Sub

End Class
