''' <summary>
''' The About box that mnuAbout opens: the product's name, its version and the about picture.
''' Like SP02, it gives main and mnuAbout back when it closes.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Friend lblProduct As New Label

    Public Sub New()
        Dim pic As New PictureBox
        pic.Image = My.Resources.about
        pic.SizeMode = PictureBoxSizeMode.Zoom
        pic.SetBounds(12, 12, 96, 96)
        lblProduct.Text = My.Application.Info.ProductName & vbCrLf & "Version : " & Application.ProductVersion
        lblProduct.SetBounds(120, 12, 260, 96)
        Controls.AddRange(New Control() {pic, lblProduct})
        Text = "About"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(392, 120)
        Icon = main.Icon
    End Sub

    Private Sub About_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        main.Enabled = True
        main.mnuAbout.Enabled = True
    End Sub

End Class
