Partial Class start
    Inherits System.Windows.Forms.Form

End Class
