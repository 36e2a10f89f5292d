Option Compare Text

Partial Public Class About

    ''' <summary>
    ''' On load, Label1 shows the application's product name and Label2 its version, both read from
    ''' the assembly information.
    ''' </summary>
    Private Sub About_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = My.Application.Info.ProductName
        Label2.Text = My.Application.Info.Version.ToString
    End Sub

    ''' <summary>
    ''' Button1 only closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
