''' <summary>
''' Asset sticker 6 x 10 cm (AM04 sticker size 2): the same fields and DataSet1 as ASSET_LABEL, one
''' label per row of "datatable1".
''' </summary>
Public Class AssetLabel2
    Inherits ASSET_LABEL
End Class
