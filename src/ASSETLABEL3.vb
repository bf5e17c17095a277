''' <summary>
''' Asset sticker 5 x 2.5 cm (AM04 sticker size 1): the same fields and DataSet1 as ASSET_LABEL, one
''' label per row of "datatable1".
''' </summary>
Public Class ASSETLABEL3
    Inherits ASSET_LABEL
End Class
