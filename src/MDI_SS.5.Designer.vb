Partial Class MDI_SS
    Inherits System.Windows.Forms.Form

End Class
