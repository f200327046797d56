Partial Class CableCurrentForm
    Inherits System.Windows.Forms.Form

End Class
