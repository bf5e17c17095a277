''' <summary>
''' The picture zoom window of AM01: the picture at full size in a panel that AM01 lets scroll
''' when the picture is larger than the screen.
''' </summary>
Public Class fullImage
    Inherits System.Windows.Forms.Form

    Friend panel As New System.Windows.Forms.Panel
    Friend imageView As New PictureBox

    Public Sub New()
        panel.Dock = DockStyle.Fill
        panel.Controls.Add(imageView)
        Controls.Add(panel)
        StartPosition = FormStartPosition.CenterScreen
        Text = "Picture"
        Icon = main.Icon
    End Sub

End Class
