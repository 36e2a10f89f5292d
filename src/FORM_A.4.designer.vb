Partial Class FORM_A
    Inherits System.Windows.Forms.Form

End Class
