Partial Class AM01
    Inherits System.Windows.Forms.Form

    'Data Variable
End Class
