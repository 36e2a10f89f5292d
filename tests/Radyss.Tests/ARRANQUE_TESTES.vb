Option Compare Text

Public Class ARRANQUE_TESTES

    <Fact>
    Public Sub O_PROGRAMA_ARRANCA_COM_A_LISTA_DE_COMBOIOS()
        Dim F As FORM_A = ABRIR()
        Assert.StartsWith("Radyss", F.Text)
        Assert.Equal(50, F.LCX.Items.Count)
        Assert.Equal(7, F.INICIO.TabPages.Count)
        F.Hide()
    End Sub

End Class
