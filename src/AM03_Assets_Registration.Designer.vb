Partial Class AM03
    Inherits System.Windows.Forms.Form

End Class
