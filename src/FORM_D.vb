' Shows a dialog whose label, buttons and checkbox take their text from TX(58) to TX(61); either
' button stores Yes or No in MBOX, sets AVISAR to whether the checkbox was left unchecked, and
' closes the form.
Partial Public Class FORM_D

    Private Sub FORM_D_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Label1.Text = TX(58)
        Button1.Text = TX(59)
        Button2.Text = TX(60)
        CheckBox1.Text = TX(61)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AVISAR = Not CheckBox1.Checked
        MBOX = MsgBoxResult.Yes
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        AVISAR = Not CheckBox1.Checked
        MBOX = MsgBoxResult.No
        Me.Close()
    End Sub

End Class
