''' <summary>
''' MDI child hosting one reportViewerForMySQL: the viewer fills the typed table with sql and binds
''' it to the report. main disables the menu item before showing it; FormClosed gives it back.
''' </summary>
Public Class reportFormForMySQL
    Inherits Form
    Private menuItem As DevExpress.XtraBars.BarButtonItem

    Public Sub New(ByVal rpt As CrystalDecisions.CrystalReports.Engine.ReportDocument, ByVal reportID As String, ByVal title As String, ByVal menuItem As DevExpress.XtraBars.BarButtonItem, ByVal sql As String, ByVal table As DataTable)
        Me.menuItem = menuItem
        Dim viewer As New reportViewerForMySQL
        viewer.Dock = DockStyle.Fill
        viewer.lblHeader.Text = title
        viewer.initReport(rpt, reportID)
        viewer.initial(reportID, sql, table)
        Controls.Add(viewer)
        Text = title
        ClientSize = New Size(1016, 679)
        Icon = main.Icon
    End Sub

    Private Sub reportFormForMySQL_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        menuItem.Enabled = True
    End Sub
End Class
