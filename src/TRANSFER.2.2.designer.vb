Partial Class TRANSFER
    Inherits System.Windows.Forms.Form

End Class
