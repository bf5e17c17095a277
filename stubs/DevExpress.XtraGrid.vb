' A small working stand-in for the DevExpress XtraGrid (GridControl, grid and banded views, columns),
' which can't be had here. The control is a DataGridView bound to the DataTable named by
' DataSource/DataMember; a row handle is the index of a visible grid row.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid

    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Friend WithEvents Grid As New GridBox
        Friend WithEvents BoundList As IBindingList
        Private _source As Object, _member As String = "", _main As BaseView
        Friend Initializing As Boolean
        Public ReadOnly Property ViewCollection As New List(Of BaseView)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public ReadOnly Property EmbeddedNavigator As New ControlNavigator
        ''' <summary>
        ''' Setting this draws no navigator bar here, unlike DevExpress, which shows the embedded
        ''' navigator below the grid. In this stub it only lets Sync allow row deletion when the
        ''' view is editable.
        ''' </summary>
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill
                .AutoGenerateColumns = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = SystemColors.Window
                .RowHeadersWidth = 24
            End With
            Controls.Add(Grid)
        End Sub

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _member
            End Get
            Set(value As String)
                _member = If(value, "")
                Bind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return _main
            End Get
            Set(value As BaseView)
                _main = value
                If value IsNot Nothing Then value.GridControl = Me
                View?.Sync()
            End Set
        End Property

        Private ReadOnly Property View As ColumnView
            Get
                Return TryCast(_main, ColumnView)
            End Get
        End Property

        ''' <summary>True while the grid (or an editor in it) has the keyboard focus.</summary>
        Public ReadOnly Property IsFocused As Boolean
            Get
                Return ContainsFocus
            End Get
        End Property

        Private Sub Bind()
            If Initializing Then Return
            Dim list As Object = _source
            Dim ds = TryCast(_source, DataSet)
            If ds IsNot Nothing AndAlso _member <> "" Then list = If(ds.Tables.Contains(_member), ds.Tables(_member), Nothing)
            ' A designer DataSet or DataTable gets its tables and columns only at its own EndInit.
            Dim pending = TryCast(If(ds IsNot Nothing AndAlso Not ds.IsInitialized, ds, list), ISupportInitializeNotification)
            If pending IsNot Nothing AndAlso Not pending.IsInitialized Then
                AddHandler pending.Initialized, AddressOf SourceInitialized
                Return
            End If
            If Grid.DataSource IsNot list Then Grid.DataSource = list
            BoundList = TryCast(ListBindingHelper.GetList(list), IBindingList)
            View?.CheckRows()
        End Sub

        Private Sub SourceInitialized(sender As Object, e As EventArgs)
            RemoveHandler CType(sender, ISupportInitializeNotification).Initialized, AddressOf SourceInitialized
            Bind()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initializing = False
            View?.Sync()
            Bind()
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Grid.Focus()
        End Sub

        Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
            OnKeyDown(e)
        End Sub

        Private Sub Grid_DoubleClick(sender As Object, e As EventArgs) Handles Grid.DoubleClick
            OnDoubleClick(e)
        End Sub

        Private Sub Grid_Click(sender As Object, e As EventArgs) Handles Grid.Click
            View?.OnClick()
        End Sub

        Private Sub Grid_CurrentCellChanged(sender As Object, e As EventArgs) Handles Grid.CurrentCellChanged
            View?.CheckFocus()
        End Sub

        Private Sub BoundList_ListChanged(sender As Object, e As ListChangedEventArgs) Handles BoundList.ListChanged
            View?.CheckRows()
        End Sub

        ''' <summary>The grid binds once it has a BindingContext; listening again after it keeps its
        ''' rows up to date when BoundList_ListChanged runs.</summary>
        Private Sub Grid_DataBindingComplete(sender As Object, e As DataGridViewBindingCompleteEventArgs) Handles Grid.DataBindingComplete
            Dim l = BoundList
            BoundList = Nothing
            BoundList = l
            View?.CheckRows()
        End Sub

        Private Sub Grid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellClick
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 AndAlso Not Grid.Columns(e.ColumnIndex).ReadOnly Then Grid.BeginEdit(True)
        End Sub

        Private Sub Grid_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles Grid.CellBeginEdit
            View?.OnBeginEdit(e)
        End Sub

        Private Sub Grid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating
            If Grid.IsCurrentCellInEditMode Then View?.OnValidating(e)
        End Sub

        Private Sub Grid_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellValueChanged
            If Grid.IsCurrentCellInEditMode Then View?.OnValueChanged(e)
        End Sub

        Private Sub Grid_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Grid.DataError
            e.ThrowException = False
        End Sub
    End Class

    ''' <summary>Mono's DataGridView drops the whole selection on Ctrl+click; here Ctrl+click toggles
    ''' the clicked row and keeps the others selected.</summary>
    Friend Class GridBox
        Inherits DataGridView

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Dim hit = HitTest(e.X, e.Y)
            If Not (MultiSelect AndAlso ModifierKeys = Keys.Control AndAlso hit.RowIndex >= 0 AndAlso hit.ColumnIndex >= 0) Then
                MyBase.OnMouseDown(e)
                Return
            End If
            Dim keep = SelectedRows.Cast(Of DataGridViewRow).ToList
            Dim row = Rows(hit.RowIndex)
            Focus()
            CurrentCell = row.Cells(hit.ColumnIndex)
            For Each r In keep
                r.Selected = r IsNot row
            Next
            row.Selected = Not keep.Contains(row)
        End Sub
    End Class

    ''' <summary>The navigator is only configured by the program; its settings are stored.</summary>
    Public Class ControlNavigator
        Public Property Name As String = ""
        Public ReadOnly Property Buttons As New NavigatorButtons
    End Class

    Public Class NavigatorButton
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
    End Class

    Public Class NavigatorButtons
        Public ReadOnly Property Append As New NavigatorButton
        Public ReadOnly Property CancelEdit As New NavigatorButton
        Public ReadOnly Property Edit As New NavigatorButton
        Public ReadOnly Property EndEdit As New NavigatorButton
        Public ReadOnly Property First As New NavigatorButton
        Public ReadOnly Property Last As New NavigatorButton
        Public ReadOnly Property [Next] As New NavigatorButton
        Public ReadOnly Property NextPage As New NavigatorButton
        Public ReadOnly Property Prev As New NavigatorButton
        Public ReadOnly Property PrevPage As New NavigatorButton
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property GridControl As GridControl
        Protected Friend InitCount As Integer

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            InitCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InitCount -= 1
            Sync()
        End Sub

        Friend Overridable Sub Sync()
        End Sub
    End Class

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property PrevFocusedRowHandle As Integer
        Public ReadOnly Property FocusedRowHandle As Integer

        Public Sub New(prevFocusedRowHandle As Integer, focusedRowHandle As Integer)
            Me.PrevFocusedRowHandle = prevFocusedRowHandle
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle
            Me.Column = column
            Me.Value = value
        End Sub
    End Class

    ''' <summary>A view of rows and columns; while it is its GridControl's MainView it drives the
    ''' control's DataGridView.</summary>
    Public Class ColumnView
        Inherits BaseView

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property OptionsBehavior As New OptionsBehavior
        Public ReadOnly Property OptionsSelection As New OptionsSelection
        Public ReadOnly Property OptionsView As New OptionsView
        Public ReadOnly Property OptionsCustomization As New OptionsCustomization
        Public ReadOnly Property OptionsNavigation As New OptionsNavigation
        Public ReadOnly Property Appearance As New ViewAppearances

        Public Event FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs)
        Public Event CellValueChanging(sender As Object, e As CellValueChangedEventArgs)
        Public Event RowCountChanged As EventHandler
        Public Event Click As EventHandler

        Private Const Invalid As Integer = Integer.MinValue
        Private _focus As Integer = Invalid, _count As Integer, _cleared As Boolean
        Private WithEvents Picker As ComboBox
        Private _pickRow As Integer, _pickCol As GridColumn, _editOld As Object

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        Friend ReadOnly Property Grid As DataGridView
            Get
                If GridControl IsNot Nothing AndAlso GridControl.MainView Is Me Then Return GridControl.Grid
                Return Nothing
            End Get
        End Property

#Region "Rows and cells"

        Public ReadOnly Property RowCount As Integer
            Get
                If Grid Is Nothing Then Return 0
                ' While a bound table is refilled the grid may still hold rows the list no longer has.
                Dim bl = GridControl.BoundList
                Return If(bl Is Nothing, Grid.Rows.Count, Math.Min(Grid.Rows.Count, bl.Count))
            End Get
        End Property

        Private Function RowView(rowHandle As Integer) As DataRowView
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return TryCast(Grid.Rows(rowHandle).DataBoundItem, DataRowView)
        End Function

        Public Property FocusedRowHandle As Integer
            Get
                Dim g = Grid
                If g Is Nothing OrElse g.CurrentCell Is Nothing Then Return Invalid
                Return g.CurrentCell.RowIndex
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= RowCount Then Return
                Dim col = FocusColumn()
                If col Is Nothing Then Return
                Grid.CurrentCell = Grid.Rows(value).Cells(col.Index)
                If Not OptionsSelection.MultiSelect Then Grid.Rows(value).Selected = True
                CheckFocus()
            End Set
        End Property

        Private Function FocusColumn() As DataGridViewColumn
            Dim first As DataGridViewColumn = Nothing
            For Each c As DataGridViewColumn In Grid.Columns
                If Not c.Visible Then Continue For
                If first Is Nothing Then first = c
                If CType(c.Tag, GridColumn).OptionsColumn.AllowFocus Then Return c
            Next
            Return first
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, fieldName As String) As Object
            Dim r = RowView(rowHandle)
            If r Is Nothing OrElse Not r.Row.Table.Columns.Contains(fieldName) Then Return Nothing
            Return r(fieldName)
        End Function

        Public Function GetFocusedRowCellValue(fieldName As String) As Object
            Return GetRowCellValue(FocusedRowHandle, fieldName)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, fieldName As String, value As Object)
            Dim r = RowView(rowHandle)
            If r Is Nothing Then Return
            r.Row(fieldName) = If(value, DBNull.Value)
            Grid.InvalidateRow(rowHandle)
        End Sub

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows().Length
            End Get
        End Property

        ''' <summary>Handles of the selected rows; without MultiSelect the focused row is the selection.</summary>
        Public Function GetSelectedRows() As Integer()
            Dim g = Grid
            If g Is Nothing Then Return New Integer() {}
            If Not OptionsSelection.MultiSelect Then
                Return If(FocusedRowHandle >= 0 AndAlso Not _cleared, New Integer() {FocusedRowHandle}, New Integer() {})
            End If
            Dim rows As New List(Of Integer)
            For Each r As DataGridViewRow In g.SelectedRows
                rows.Add(r.Index)
            Next
            rows.Sort()
            Return rows.ToArray
        End Function

        Public Sub ClearSelection()
            _cleared = True
            Grid?.ClearSelection()
        End Sub

        Public Function GetDataSourceRowIndex(rowHandle As Integer) As Integer
            Dim r = RowView(rowHandle)
            Return If(r Is Nothing, Invalid, r.Row.Table.Rows.IndexOf(r.Row))
        End Function

        Public Function GetRowHandle(dataSourceIndex As Integer) As Integer
            For h = 0 To RowCount - 1
                If GetDataSourceRowIndex(h) = dataSourceIndex Then Return h
            Next
            Return Invalid
        End Function

        ''' <summary>The first handle at or after startRowHandle whose cell in column equals value.</summary>
        Public Function LocateByValue(startRowHandle As Integer, column As GridColumn, value As Object) As Integer
            If column Is Nothing Then Return Invalid
            For h = Math.Max(startRowHandle, 0) To RowCount - 1
                Dim v = GetRowCellValue(h, column.FieldName)
                If Object.Equals(v, value) OrElse (v IsNot Nothing AndAlso value IsNot Nothing AndAlso v.ToString = value.ToString) Then Return h
            Next
            Return Invalid
        End Function

        Public Sub Focus()
            GridControl?.Focus()
        End Sub

        Friend Sub CheckFocus()
            Dim h = FocusedRowHandle
            If h = _focus Then Return
            Dim prev = _focus
            _focus = h
            _cleared = False
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(prev, h))
        End Sub

        ''' <summary>Raises RowCountChanged when the rows changed; a filled grid always has a focused row.</summary>
        Friend Sub CheckRows()
            Dim n = RowCount
            If n <> _count Then
                _count = n
                RaiseEvent RowCountChanged(Me, EventArgs.Empty)
            End If
            If n > 0 AndAlso FocusedRowHandle < 0 Then FocusedRowHandle = 0
            CheckFocus()
        End Sub

        Friend Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

#End Region

#Region "Columns"

        ''' <summary>Makes one visible column per column of the table.</summary>
        Public Sub PopulateColumns(table As DataTable)
            Columns.Clear()
            Columns.AddRange(table.Columns.Cast(Of DataColumn).Select(Function(dc) New GridColumn With {.FieldName = dc.ColumnName,
                .Caption = dc.ColumnName, .Name = "col" & dc.ColumnName, .VisibleIndex = dc.Ordinal}).ToArray)
        End Sub

        ''' <summary>The visible columns in display order.</summary>
        Protected Overridable Function ShownColumns() As List(Of GridColumn)
            Dim shown = Columns.Where(Function(c) c.Visible).ToList
            Return shown.OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex)).ToList
        End Function

        Protected Overridable Function IsFrozen(column As GridColumn) As Boolean
            Return False
        End Function

        ''' <summary>Rebuilds the DataGridView columns and settings from this view.</summary>
        Friend Overrides Sub Sync()
            Dim g = Grid
            If g Is Nothing OrElse InitCount > 0 OrElse GridControl.Initializing Then Return
            g.Columns.Clear()
            g.MultiSelect = OptionsSelection.MultiSelect
            g.RowHeadersVisible = OptionsView.ShowIndicator
            g.AllowUserToResizeColumns = OptionsCustomization.AllowColumnResizing
            g.AllowUserToOrderColumns = OptionsCustomization.AllowColumnMoving
            g.AutoSizeColumnsMode = If(OptionsView.ColumnAutoWidth, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            g.AllowUserToDeleteRows = GridControl.UseEmbeddedNavigator AndAlso OptionsBehavior.Editable
            Style(g.ColumnHeadersDefaultCellStyle, Appearance.HeaderPanel)
            For Each c In ShownColumns()
                Dim dc As New DataGridViewTextBoxColumn With {.DataPropertyName = c.FieldName, .HeaderText = c.Caption, .Name = c.Name,
                    .Width = c.Width, .FillWeight = Math.Max(c.Width, 1), .Tag = c, .Frozen = IsFrozen(c),
                    .ReadOnly = Not (OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit)}
                dc.DefaultCellStyle.Format = c.DisplayFormat.FormatString
                Style(dc.HeaderCell.Style, c.AppearanceHeader)
                If Not c.AppearanceCell.BackColor.IsEmpty Then dc.DefaultCellStyle.BackColor = c.AppearanceCell.BackColor
                g.Columns.Add(dc)
            Next
            CheckRows()
        End Sub

        Private Shared Sub Style(s As DataGridViewCellStyle, a As AppearanceObject)
            If a.Font IsNot Nothing Then s.Font = a.Font
            If a.TextOptions.HAlignment = HorzAlignment.Center Then s.Alignment = DataGridViewContentAlignment.MiddleCenter
            If a.TextOptions.HAlignment = HorzAlignment.Far Then s.Alignment = DataGridViewContentAlignment.MiddleRight
        End Sub

#End Region

#Region "In-cell editing"

        ''' <summary>Lookup, combo and radio editors pick from a list instead of typing.</summary>
        Friend Sub OnBeginEdit(e As DataGridViewCellCancelEventArgs)
            Dim col = CType(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim list = Choices(col.ColumnEdit)
            _editOld = GetRowCellValue(e.RowIndex, col.FieldName)
            If list Is Nothing Then Return
            e.Cancel = True
            If Picker Is Nothing Then
                Picker = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "Value", .ValueMember = "Key"}
            End If
            _pickRow = e.RowIndex
            _pickCol = col
            Picker.DataSource = list
            Picker.SelectedIndex = -1
            Picker.SelectedValue = GetRowCellValue(e.RowIndex, col.FieldName)
            Picker.Bounds = Grid.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False)
            Grid.Controls.Add(Picker)
            Picker.Show()
            Picker.Focus()
            Picker.DroppedDown = True
        End Sub

        Private Shared Function Choices(item As RepositoryItem) As List(Of KeyValuePair(Of Object, String))
            Dim list As New List(Of KeyValuePair(Of Object, String))
            If TypeOf item Is RepositoryItemLookUpEdit Then
                Dim lu = CType(item, RepositoryItemLookUpEdit)
                Dim t = TryCast(lu.DataSource, DataTable)
                If t IsNot Nothing Then
                    For Each r As DataRow In t.Rows
                        ' Each choice shows every field of the lookup row joined by " - ", and the
                        ' grid cell keeps showing the raw stored key. DevExpress instead shows the
                        ' lookup's DisplayMember text in both the list and the cell.
                        list.Add(New KeyValuePair(Of Object, String)(r(lu.ValueMember), String.Join(" - ", r.ItemArray)))
                    Next
                End If
            ElseIf TypeOf item Is RepositoryItemComboBox Then
                For Each o In CType(item, RepositoryItemComboBox).Items
                    list.Add(New KeyValuePair(Of Object, String)(o, o.ToString))
                Next
            ElseIf TypeOf item Is RepositoryItemRadioGroup Then
                For Each i In CType(item, RepositoryItemRadioGroup).Items
                    list.Add(New KeyValuePair(Of Object, String)(i.Value, i.Value.ToString & " - " & i.Description))
                Next
            Else
                Return Nothing
            End If
            Return list
        End Function

        Private Sub Picker_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Picker.SelectionChangeCommitted
            Dim value = Picker.SelectedValue
            If Not Object.Equals(value, GetRowCellValue(_pickRow, _pickCol.FieldName)) Then
                RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(_pickRow, _pickCol, value))
                SetRowCellValue(_pickRow, _pickCol.FieldName, value)
            End If
            ClosePicker()
        End Sub

        Private Sub Picker_KeyDown(sender As Object, e As KeyEventArgs) Handles Picker.KeyDown
            If e.KeyCode = Keys.Escape Then ClosePicker()
        End Sub

        Private Sub Picker_Leave(sender As Object, e As EventArgs) Handles Picker.Leave
            Picker.Hide()
        End Sub

        Private Sub ClosePicker()
            Picker.Hide()
            Grid?.Focus()
        End Sub

        ''' <summary>Masked text and spin editors refuse text that does not fit their mask or range.</summary>
        Friend Sub OnValidating(e As DataGridViewCellValidatingEventArgs)
            Dim text = CStr(e.FormattedValue)
            If text = "" Then Return
            Dim item = CType(Grid.Columns(e.ColumnIndex).Tag, GridColumn).ColumnEdit
            Dim d As Decimal
            If TypeOf item Is RepositoryItemSpinEdit Then
                Dim s = CType(item, RepositoryItemSpinEdit)
                e.Cancel = Not Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d) OrElse
                    (s.MaxValue > s.MinValue AndAlso (d < s.MinValue OrElse d > s.MaxValue))
            ElseIf TypeOf item Is RepositoryItemTextEdit Then
                Dim m = CType(item, RepositoryItemTextEdit).Mask
                If m.MaskType = XtraEditors.Mask.MaskType.RegEx Then e.Cancel = Not Regex.IsMatch(text, "^(?:" & m.EditMask & ")$")
                If m.MaskType = XtraEditors.Mask.MaskType.Numeric Then e.Cancel = Not Decimal.TryParse(text, NumberStyles.Number, CultureInfo.CurrentCulture, d)
            End If
        End Sub

        ''' <summary>After the grid wrote typed text to the row: numbers become numbers, then
        ''' CellValueChanging tells the program the cell's new value.</summary>
        Friend Sub OnValueChanged(e As DataGridViewCellEventArgs)
            Dim col = CType(Grid.Columns(e.ColumnIndex).Tag, GridColumn)
            Dim r = RowView(e.RowIndex)
            If r Is Nothing OrElse Not r.Row.Table.Columns.Contains(col.FieldName) Then Return
            Dim value = r(col.FieldName)
            Dim item = col.ColumnEdit, d As Decimal
            If (TypeOf item Is RepositoryItemSpinEdit OrElse (TypeOf item Is RepositoryItemTextEdit AndAlso
                    CType(item, RepositoryItemTextEdit).Mask.MaskType = XtraEditors.Mask.MaskType.Numeric)) AndAlso
                    Decimal.TryParse(value.ToString, NumberStyles.Number, CultureInfo.CurrentCulture, d) Then
                value = Convert.ChangeType(d, r.Row.Table.Columns(col.FieldName).DataType)
                If Not Object.Equals(value, r(col.FieldName)) Then r.Row(col.FieldName) = value
            End If
            ' For typed text this fires only after the grid has already written the value to the
            ' row. In DevExpress, CellValueChanging comes while the editor holds the new value and
            ' the row still has the old one.
            If Not Object.Equals(value, _editOld) Then RaiseEvent CellValueChanging(Me, New CellValueChangedEventArgs(e.RowIndex, col, value))
        End Sub

#End Region

    End Class

    Public Class OptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class OptionsSelection
        Public Property MultiSelect As Boolean
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class OptionsView
        ''' <summary>
        ''' Sync never reads ShowGroupPanel, ShowDetailButtons or ShowPreviewLines, so no group
        ''' panel, detail buttons or preview lines appear, unlike DevExpress, which shows them when
        ''' these are True.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowIndicator As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowPreviewLines As Boolean
        Public Property ColumnAutoWidth As Boolean = True
    End Class

    Public Class OptionsCustomization
        Public Property AllowColumnMoving As Boolean = True
        Public Property AllowColumnResizing As Boolean = True
        ''' <summary>
        ''' Sync never reads AllowFilter or AllowGroup, so the grid offers no filtering or grouping,
        ''' whatever their value. DevExpress enables both when they are True.
        ''' </summary>
        Public Property AllowFilter As Boolean = True
        Public Property AllowGroup As Boolean = True
    End Class

    Public Class OptionsNavigation
        ''' <summary>
        ''' Stored only: Enter keeps the DataGridView's own behaviour, unlike DevExpress, where a
        ''' True value makes Enter move focus to the next column.
        ''' </summary>
        Public Property EnterMoveNextColumn As Boolean
    End Class

    Public Class ViewAppearances
        Public ReadOnly Property HeaderPanel As New AppearanceObject
        Public ReadOnly Property FocusedCell As New AppearanceObject
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits ColumnView
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.BandedGrid

    ''' <summary>A grid view whose columns are shown band by band; a band fixed Left stays in view.</summary>
    Public Class BandedGridView
        Inherits DevExpress.XtraGrid.Views.Grid.GridView

        Public ReadOnly Property Bands As New List(Of GridBand)
        Public Property CustomizationFormBounds As Rectangle

        ''' <summary>
        ''' Only band columns are shown, band after band. No band header row is drawn, and GridBand
        ''' Caption, Width and MinWidth go unused. DevExpress draws band headers above the columns
        ''' and sizes them by these settings.
        ''' </summary>
        Protected Overrides Function ShownColumns() As List(Of GridColumn)
            Return Bands.SelectMany(Function(b) b.Columns).Where(Function(c) c.Visible).Cast(Of GridColumn).ToList
        End Function

        ''' <summary>
        ''' Only bands fixed Left become frozen columns; a band fixed Right scrolls like any other.
        ''' DevExpress keeps Right-fixed bands pinned to the right edge.
        ''' </summary>
        Protected Overrides Function IsFrozen(column As GridColumn) As Boolean
            Return Bands.Any(Function(b) b.Fixed = FixedStyle.Left AndAlso b.Columns.Contains(column))
        End Function
    End Class

    Public Class GridBand
        Public Property Caption As String = ""
        Public Property Name As String = ""
        Public Property Width As Integer
        Public Property MinWidth As Integer
        Public Property Fixed As FixedStyle
        Public ReadOnly Property OptionsBand As New OptionsBand
        Public ReadOnly Property Columns As New List(Of BandedGridColumn)
    End Class

    Public Class OptionsBand
        Public Property AllowMove As Boolean = True
        Public Property AllowPress As Boolean = True
    End Class

    Public Class BandedGridColumn
        Inherits GridColumn
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Enum FixedStyle
        None
        Left
        Right
    End Enum

    Public Class GridColumn
        Private _caption As String = "", _field As String = "", _visible As Boolean, _index As Integer = -1, _width As Integer = 75
        Friend View As ColumnView
        Public Property Name As String = ""
        Public Property CustomizationCaption As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value
                View?.Sync()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _field
            End Get
            Set(value As String)
                _field = value
                View?.Sync()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                View?.Sync()
            End Set
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _index
            End Get
            Set(value As Integer)
                _index = value
                _visible = value >= 0
                View?.Sync()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value
                View?.Sync()
            End Set
        End Property
    End Class

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        ''' <summary>
        ''' AllowFocus only decides which column FocusedRowHandle puts the current cell in. A click
        ''' can still make a column with AllowFocus False current, which DevExpress does not allow.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
    End Class

    ''' <summary>The columns of a view; Item(fieldName) always returns the same column object.</summary>
    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        Private ReadOnly _view As ColumnView

        Friend Sub New(view As ColumnView)
            _view = view
        End Sub

        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function ColumnByName(name As String) As GridColumn
            Return Me.FirstOrDefault(Function(c) c.Name = name)
        End Function

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns
                Items.Add(c)
                c.View = _view
            Next
            _view.Sync()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            MyBase.InsertItem(index, item)
            item.View = _view
            _view.Sync()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
        End Sub
    End Class

End Namespace
