' A small stand-in for DevExpress.Data, which can't be had here. The program only imports the namespace.

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum

End Namespace
