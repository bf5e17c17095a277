Partial Class AM01
    Inherits System.Windows.Forms.Form

End Class
