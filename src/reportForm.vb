''' <summary>
''' MDI child hosting one reportViewer for a SQL Server report. main disables the menu item before
''' showing it; FormClosed gives it back.
''' </summary>
Public Class reportForm
    Inherits Form
    Private menuItem As DevExpress.XtraBars.BarButtonItem

    Public Sub New(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal reportID As String, ByVal title As String, ByVal menuItem As DevExpress.XtraBars.BarButtonItem)
        Me.menuItem = menuItem
        Dim viewer As New reportViewer
        viewer.Dock = DockStyle.Fill
        viewer.lblHeader.Text = title
        viewer.initial(reportID)
        viewer.initReport(rpt, reportID)
        Controls.Add(viewer)
        Text = title
        ClientSize = New Size(1016, 679)
        Icon = main.Icon
    End Sub

    Private Sub reportForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        menuItem.Enabled = True
    End Sub
End Class
