' A small working stand-in for DevExpress.XtraEditors.Repository (the editors' Properties objects, also
' used alone as grid cell editors), which can't be had here. An item raises Changed when its appearance or
' item lists change and at EndInit; its owner control then maps the settings onto itself.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public Property [ReadOnly] As Boolean
        Public Property NullText As String = ""
        Public Property BorderStyle As BorderStyles
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public Event Changed As EventHandler
        ''' <summary>True between BeginInit and EndInit; editors raise no change events then.</summary>
        Public Property IsLoading As Boolean

        Public Sub New()
            AddHandler Appearance.Changed, AddressOf OnChanged
            AddHandler AppearanceDisabled.Changed, AddressOf OnChanged
        End Sub

        Protected Sub OnChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            IsLoading = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            IsLoading = False
            OnChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Public Property MaxLength As Integer
        Public Property PasswordChar As Char
        Public Property CharacterCasing As CharacterCasing = CharacterCasing.Normal
        Public ReadOnly Property Mask As New XtraEditors.Mask.MaskProperties
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo


        ''' <summary>The text shown for a value while not editing: DisplayFormat, else a numeric mask.</summary>
        Public Function FormatText(text As String) As String
            If text Is Nothing OrElse text = "" Then Return text
            Dim d As Decimal
            Dim plain = text.Replace(Globalization.NumberFormatInfo.CurrentInfo.NumberGroupSeparator, "")
            If Not Decimal.TryParse(plain, d) Then Return text
            ' Only numbers are formatted here: a DateTime or Custom FormatType, or any text that
            ' does not parse as a Decimal, comes back unchanged, unlike the library, which applies
            ' date formats too.
            If DisplayFormat.FormatType = FormatType.Numeric AndAlso DisplayFormat.FormatString <> "" Then
                Return d.ToString(DisplayFormat.FormatString)
            End If
            If Mask.MaskType = XtraEditors.Mask.MaskType.Numeric AndAlso Mask.EditMask <> "" Then
                Try
                    Return d.ToString(Mask.EditMask)
                Catch ex As FormatException
                End Try
            End If
            Return text
        End Function

        ''' <summary>True when ch may be typed under the mask (a light check, as in a masked box).</summary>
        Public Function AllowsChar(ch As Char) As Boolean
            If Char.IsControl(ch) Then Return True
            Dim m = Mask.EditMask
            ' DateTime, Regular, Simple and None masks accept every character in this stub, unlike
            ' the library, which enforces them. A RegEx mask is judged by substrings of the
            ' pattern, not by matching, so any pattern containing "@", "\w" or "a-z" lets every
            ' character through.
            Select Case Mask.MaskType
                Case XtraEditors.Mask.MaskType.Numeric
                    Return Char.IsDigit(ch) OrElse ch = "."c OrElse ch = ","c OrElse ch = "-"c
                Case XtraEditors.Mask.MaskType.RegEx
                    If m.Contains("@") OrElse m.Contains("\w") OrElse m.Contains("a-z") Then Return True
                    If Char.IsDigit(ch) Then Return m.Contains("\d") OrElse m.Contains("0-9")
                    If Char.IsLetter(ch) Then Return m.Contains("A-Z")
                    Return m.Contains(ch) AndAlso Not "()[]{}|+*?^$\".Contains(ch) OrElse (ch = "."c AndAlso m.Contains("\."))
            End Select
            Return True
        End Function
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Property TextEditStyle As TextEditStyles

        Public Sub New()
            AddHandler Buttons.Changed, AddressOf OnChanged
        End Sub
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemButtonEdit

        Private _source As Object
        Private _display As String = ""
        Private _value As String = ""
        Public ReadOnly Property Columns As New LookUpColumnInfoCollection

        Public Property DataSource As Object
            Get
                Return _source
            End Get
            Set(value As Object)
                _source = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _display
            End Get
            Set(value As String)
                _display = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _value
            End Get
            Set(value As String)
                _value = value
                OnChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>The rows of DataSource (a DataTable or DataView), in view order.</summary>
        Public Function Rows() As List(Of DataRow)
            Dim list As New List(Of DataRow)
            Dim view As DataView = Nothing
            ' Only a DataTable or DataView yields rows; any other source, such as a list, gives an
            ' empty result, unlike the library's lookup editor, which also binds to lists.
            If TypeOf _source Is DataTable Then view = CType(_source, DataTable).DefaultView
            If TypeOf _source Is DataView Then view = CType(_source, DataView)
            If view IsNot Nothing Then
                For Each rv As DataRowView In view
                    list.Add(rv.Row)
                Next
            End If
            Return list
        End Function

        Public Function Cell(row As DataRow, field As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(field) OrElse Not row.Table.Columns.Contains(field) Then Return Nothing
            Return row(field)
        End Function

        ''' <summary>The row whose ValueMember (or DisplayMember, byText) cell equals key.</summary>
        Public Function FindRow(key As Object, Optional byText As Boolean = False) As DataRow
            If key Is Nothing OrElse IsDBNull(key) Then Return Nothing
            Dim field = If(byText, _display, _value)
            For Each r In Rows()
                If String.Equals(Convert.ToString(Cell(r, field)), key.ToString) Then Return r
            Next
            Return Nothing
        End Function

        Public Sub PopulateColumns()
            Columns.Clear()
            Dim t = If(TypeOf _source Is DataView, CType(_source, DataView).Table, TryCast(_source, DataTable))
            If t Is Nothing Then Return
            For Each c As DataColumn In t.Columns
                Columns.Add(New LookUpColumnInfo(c.ColumnName, c.Caption, 0))
            Next
        End Sub
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As New ComboBoxItemCollection

        Public Sub New()
            AddHandler Items.Changed, AddressOf OnChanged
        End Sub
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Public Property IsFloatValue As Boolean = True
        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
    End Class

    Public Class RepositoryItemMemoExEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemPopupContainerEdit
        Inherits RepositoryItemButtonEdit

        Public Property PopupControl As PopupContainerControl
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As New RadioGroupItemCollection

        Public Sub New()
            AddHandler Items.Changed, AddressOf OnChanged
        End Sub
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Property Caption As String = ""
        Public Property NullStyle As StyleIndeterminate
        Public Property ValueChecked As Object = True
        Public Property ValueUnchecked As Object = False
        Public Property ValueGrayed As Object
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100
        Public Property [Step] As Integer = 10
        Public Property PercentView As Boolean = True
        Public Property ShowTitle As Boolean
        Public Property ProgressViewStyle As ProgressViewStyle
    End Class

End Namespace
