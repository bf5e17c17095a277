' A small working stand-in for DevExpress XtraReports, which can't be had here.
' ShowPreview lists the report's rows (DataSource/DataMember table) in a DataGridView, one column
' per field bound by the labels of its bands (all columns when none is bound).

Namespace DevExpress.XtraReports.UI

    ''' <summary>The data members bound to a label.</summary>
    Public Class XRBindingCollection
        Inherits List(Of String)

        Public Overloads Sub Add(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String)
            Add(dataMember)
        End Sub
    End Class

    Public Class XRLabel
        Public ReadOnly Property DataBindings As New XRBindingCollection
    End Class

    Public Class DetailBand
        Public ReadOnly Property Controls As New List(Of XRLabel)
    End Class

    Public Class XtraReport
        Inherits System.ComponentModel.Component

        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public ReadOnly Property Bands As New List(Of DetailBand)

        ''' <summary>Opens a modeless preview window listing the rows.</summary>
        Public Sub ShowPreview()
            Dim table = TryCast(DataSource, DataTable)
            Dim ds = TryCast(DataSource, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Contains(DataMember) Then table = ds.Tables(DataMember)
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
            For Each band In Bands
                For Each lbl In band.Controls
                    For Each member In lbl.DataBindings
                        Dim field = member.Substring(member.LastIndexOf(".") + 1)
                        grid.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = field, .HeaderText = field})
                    Next
                Next
            Next
            grid.AutoGenerateColumns = grid.Columns.Count = 0
            grid.DataSource = table
            Dim preview As New Form With {.Text = Me.GetType().Name & " - Preview", .Size = New Size(800, 500)}
            preview.Controls.Add(grid)
            preview.Show()
        End Sub
    End Class

End Namespace
