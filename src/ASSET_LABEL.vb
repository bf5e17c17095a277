''' <summary>
''' Asset sticker 5 x 1 cm (AM04 sticker size 0): one label per row of DataSet1's "datatable1", which
''' AM04 adds before ShowPreview.
''' </summary>
Public Class ASSET_LABEL
    Inherits DevExpress.XtraReports.UI.XtraReport
    Friend DataSet1 As New DataSet
    Friend Detail As New DevExpress.XtraReports.UI.DetailBand

    Public Sub New()
        For Each field As String In New String() {"ASSET_CODE", "BUY_DATE", "LOCATION_NAME_ENG", "AC_CODE", "ASSET_LOCATION", "MODEL_THA", "TYPE_NAME_ENG"}
            Dim lbl As New DevExpress.XtraReports.UI.XRLabel
            lbl.DataBindings.Add("Text", Nothing, "datatable1." & field)
            Detail.Controls.Add(lbl)
        Next
        Bands.Add(Detail)
        DataSource = DataSet1
        DataMember = "datatable1"
    End Sub
End Class
