Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls

Public Class textboxSearchPFRF

    Const ROW_IN_PAGE As String = "50"

    ' template search option
    Private SearchQueryTemplate As String = _
        "SELECT _@SELECT_FILED FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%' ORDER BY _@FILED"
    Private CountItemTemplate As String = _
        "SELECT COUNT(*) ITEM_COUNT FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%'"
    Private GetTopQryTemplate As String = _
        "SELECT TOP 1 _@SELECT_FILED FROM _@TABLE  ORDER BY _@FILED ASC"
    Private GetUpQryTemplate As String = _
        "SELECT TOP 1 _@SELECT_FILED FROM _@TABLE WHERE _@FILED > '_@KEY' ORDER BY _@FILED ASC"
    Private GetLastQryTemplate As String = _
        "SELECT TOP 1 _@SELECT_FILED FROM _@TABLE ORDER BY _@FILED DESC"
    Private GetDownQryTemplate As String = _
        "SELECT TOP 1 _@SELECT_FILED FROM _@TABLE WHERE _@FILED < '_@KEY' ORDER BY _@FILED DESC"
    Private IsExistQryTemplate As String = _
        "SELECT _@SELECT_FILED FROM _@TABLE WHERE _@FILED = '_@KEY'"

    ' Query
    Private SearchQuery As String = ""
    Private CountItem As String = ""
    Private GetTopQry As String = ""
    Private GetUpQry As String = ""
    Private GetLastQry As String = ""
    Private GetDownQry As String = ""
    Private IsExistQry As String = ""

    ' Field
    Private DBField As String = ""
    Private DBTable As String = ""

    ' Datatable
    Private SearchDT As New DataTable()

    ' Search Connection
    Private SearchSqlconn As SqlConnection

    ' Variable
    Private DataUpdating As Boolean = False
    ''' <summary>
    ''' UseKeyPageUpDown becomes False only through InitControlDisableKeyUp, which leaves the
    ''' navigation queries unset. No other init method sets it back to True.
    ''' </summary>
    Private UseKeyPageUpDown As Boolean = True

#Region "Property"

    ''' <summary>
    ''' Text reads and writes the inner popup editor's text. That text is the search key that every
    ''' query substitutes for _@KEY.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return popupTextbox.Text
        End Get
        Set(ByVal value As String)
            popupTextbox.Text = value
        End Set
    End Property


#End Region

#Region " Event Handler "

    ''' <summary>
    ''' KeyChange is raised with the trimmed text when a value is committed: after PageUp/PageDown,
    ''' a grid double-click, or Enter in the grid. It is not raised when a single click or a row
    ''' focus change only copies a value into the textbox.
    ''' </summary>
    Public Event KeyChange(ByVal key As String)

#End Region

#Region "Function & Methode"

    ''' <summary>
    ''' Search runs each time the popup opens. It fills SearchDT with the rows whose key column
    ''' starts with the trimmed text, then runs the count query on the same open connection to write
    ''' the label. For example, 50 listed rows out of 120 matches gives "List Top 50 Items of 120
    ''' Items Found".
    ''' </summary>
    Private Sub Search()
        Try
            Dim semuadata As Integer
            Dim item As Integer
            Dim ds As SqlDataReader
            Dim sc As SqlCommand
            ' Each query method opens and closes the shared connection itself, so the connection
            ' must be closed when the method is entered. If the open fails, the exception is
            ' caught and shown in a message box.
            SearchSqlconn.Open()
            Dim sda As New SqlDataAdapter
            sda.SelectCommand = SearchSqlconn.CreateCommand
            ' The trimmed text replaces _@KEY, with single quotes doubled so that O'Neil becomes
            ' O''Neil inside the SQL literal. Empty text gives LIKE '' + '%', which matches every
            ' non-null value.
            sda.SelectCommand.CommandText = SearchQuery.Replace("_@KEY", popupTextbox.Text.Trim.Replace("'", "''"))
            ' The table is cleared first so that rows from the previous search are not merged with
            ' the new fill.
            SearchDT.Clear()
            ' DataUpdating stays True while the grid rebinds. This stops FocusedRowChanged from
            ' overwriting the typed text with whatever row gets focus during the refill.
            DataUpdating = True
            sda.Fill(SearchDT)
            GridControl1.DataSource = SearchDT
            ' The grid columns are rebuilt from the result schema on every search, so custom or
            ' four-argument queries show whatever columns they select.
            GridView1.PopulateColumns(SearchDT)
            DataUpdating = False
            semuadata = 0
            ' item counts only the rows actually returned, which can be fewer than the total for
            ' queries with TOP. semuadata holds the full match count from the second query and
            ' stays 0 if that query returns no row.
            item = SearchDT.Rows.Count
            ' Get Count Item
            sc = SearchSqlconn.CreateCommand
            sc.CommandText = CountItem.Replace("_@KEY", popupTextbox.Text.Trim.Replace("'", "''"))
            ds = sc.ExecuteReader
            If ds.Read Then
                semuadata = CInt(ds.Item("ITEM_COUNT"))
            End If
            LblCount.Text = "List Top " & item & " Items of " & semuadata.ToString & " Items Found"
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' DataUpdating is also reset here so that a failed fill does not leave grid-to-textbox
            ' syncing switched off. Closing the connection also ends the open reader.
            DataUpdating = False
            SearchSqlconn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' GetTop returns the smallest key, or "" if the table is empty or the query fails. GetUp uses
    ''' it as its wrap-around value.
    ''' </summary>
    Private Function GetTop() As String
        Dim KeyValue As String = ""
        Try
            SearchSqlconn.Open()
            Dim sc As SqlCommand = SearchSqlconn.CreateCommand
            sc.CommandText = GetTopQry
            Dim ds As SqlDataReader = sc.ExecuteReader
            If ds.Read Then
                KeyValue = ds.Item(DBField).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        Return KeyValue
    End Function

    ''' <summary>
    ''' GetUp returns the first key greater than the current text, in the column's sort order. With
    ''' keys A, B, C and text "B" it returns "C".
    ''' </summary>
    Private Function GetUp() As String
        Dim KeyValue As String = ""
        Try
            SearchSqlconn.Open()
            Dim sc As SqlCommand = SearchSqlconn.CreateCommand
            sc.CommandText = GetUpQry.Replace("_@KEY", popupTextbox.Text.Trim.Replace("'", "''"))

            Dim ds As SqlDataReader = sc.ExecuteReader
            Dim read As Boolean = ds.Read
            If read Then
                KeyValue = ds.Item(DBField).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        ' An empty result, whether from no next row or from an error, wraps to the first key. With
        ' keys A, B, C and text "C" the result is "A".
        If KeyValue = "" Then
            KeyValue = GetTop()
        End If
        Return KeyValue
    End Function

    ''' <summary>
    ''' GetLast returns the largest key, or "" for an empty table or an error. GetDown uses it as
    ''' its wrap-around value.
    ''' </summary>
    Private Function GetLast() As String
        Dim KeyValue As String = ""
        Try
            SearchSqlconn.Open()
            Dim sc As SqlCommand = SearchSqlconn.CreateCommand
            sc.CommandText = GetLastQry
            Dim ds As SqlDataReader = sc.ExecuteReader
            If ds.Read Then
                KeyValue = ds.Item(DBField).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        Return KeyValue
    End Function

    ''' <summary>
    ''' GetDown mirrors GetUp. It returns the nearest key below the current text and wraps to
    ''' GetLast when there is none, so with keys A, B, C and text "A" the result is "C".
    ''' </summary>
    Private Function GetDown() As String
        Dim KeyValue As String = ""
        Try
            SearchSqlconn.Open()
            Dim sc As SqlCommand = SearchSqlconn.CreateCommand
            sc.CommandText = GetDownQry.Replace("_@KEY", popupTextbox.Text.Trim.Replace("'", "''"))

            Dim ds As SqlDataReader = sc.ExecuteReader
            Dim read As Boolean = ds.Read
            If read Then
                KeyValue = ds.Item(DBField).ToString
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        If KeyValue = "" Then
            KeyValue = GetLast()
        End If
        Return KeyValue
    End Function

    ''' <summary>
    ''' IsDataExist returns True when at least one row's key equals the trimmed text exactly. It
    ''' returns False when no row matches and also when the query fails.
    ''' </summary>
    Public Function IsDataExist() As Boolean
        Dim HasData As Boolean = False
        Try
            SearchSqlconn.Open()
            Dim sc As SqlCommand = SearchSqlconn.CreateCommand
            sc.CommandText = IsExistQry.Replace("_@KEY", popupTextbox.Text.Trim.Replace("'", "''"))
            Dim ds As SqlDataReader = sc.ExecuteReader
            If ds.Read Then
                HasData = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SearchSqlconn.Close()
        End Try
        Return HasData
    End Function

#End Region

#Region "Custom Property"

    ''' <summary>
    ''' This overload selects, filters and orders by the same column. An init method must run before
    ''' the popup opens or keys are used, because until then the connection is Nothing and every
    ''' query string is empty.
    ''' </summary>
    Public Sub InitControl(ByVal SqlConn As SqlConnection, _
                           ByVal DB_Field As String, _
                           ByVal DB_Table As String)
        ' Do not change field name
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = SearchQueryTemplate.Replace("_@FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@SELECT_FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)
        CountItem = CountItemTemplate.Replace("_@FILED", DBField)
        CountItem = CountItem.Replace("_@SELECT_FILED", DBField)
        CountItem = CountItem.Replace("_@TABLE", DBTable)
        GetTopQry = GetTopQryTemplate.Replace("_@FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@SELECT_FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)
        GetUpQry = GetUpQryTemplate.Replace("_@FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@SELECT_FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)
        GetLastQry = GetLastQryTemplate.Replace("_@FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@SELECT_FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)
        GetDownQry = GetDownQryTemplate.Replace("_@FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@SELECT_FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)
        IsExistQry = IsExistQryTemplate.Replace("_@FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@SELECT_FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' This overload filters and orders by PKey but selects DB_Field. Because DBField is set to
    ''' PKey, the navigation reads and the grid cell lookups need the selected columns to include
    ''' the PKey column.
    ''' </summary>
    Public Sub InitControl(ByVal SqlConn As SqlConnection, _
                           ByVal PKey As String, _
                           ByVal DB_Field As String, _
                           ByVal DB_Table As String)
        ' Do not change field name
        SearchSqlconn = SqlConn
        DBField = PKey
        DBTable = DB_Table

        ' _@SELECT_FILED is replaced before _@FILED. This order keeps the select-list placeholder
        ' from being filled with PKey.
        SearchQuery = SearchQueryTemplate.Replace("_@SELECT_FILED", DB_Field)
        SearchQuery = SearchQuery.Replace("_@FILED", PKey)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)

        CountItem = CountItemTemplate.Replace("_@SELECT_FILED", DB_Field)
        CountItem = CountItem.Replace("_@FILED", PKey)
        CountItem = CountItem.Replace("_@TABLE", DBTable)

        GetTopQry = GetTopQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetTopQry = GetTopQry.Replace("_@FILED", PKey)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)

        GetUpQry = GetUpQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetUpQry = GetUpQry.Replace("_@FILED", PKey)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)

        GetLastQry = GetLastQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetLastQry = GetLastQry.Replace("_@FILED", PKey)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)

        GetDownQry = GetDownQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        GetDownQry = GetDownQry.Replace("_@FILED", PKey)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)

        IsExistQry = IsExistQryTemplate.Replace("_@SELECT_FILED", DB_Field)
        IsExistQry = IsExistQry.Replace("_@FILED", PKey)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' Here the search lists up to 50 distinct values in descending order. The count query still
    ''' counts every matching row, duplicates included, so the label's total can be larger than the
    ''' number of listed values.
    ''' </summary>
    Public Sub InitControlDistinct(ByVal SqlConn As SqlConnection, _
                          ByVal DB_Field As String, _
                          ByVal DB_Table As String)
        ' Do not change field name
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = "SELECT DISTINCT TOP 50 _@FILED FROM _@TABLE WHERE _@FILED LIKE '_@KEY' + '%' ORDER BY _@FILED DESC".Replace("_@FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@SELECT_FILED", DBField)
        SearchQuery = SearchQuery.Replace("_@TABLE", DBTable)
        CountItem = CountItemTemplate.Replace("_@FILED", DBField)
        CountItem = CountItem.Replace("_@SELECT_FILED", DBField)
        CountItem = CountItem.Replace("_@TABLE", DBTable)
        GetTopQry = GetTopQryTemplate.Replace("_@FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@SELECT_FILED", DBField)
        GetTopQry = GetTopQry.Replace("_@TABLE", DBTable)
        GetUpQry = GetUpQryTemplate.Replace("_@FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@SELECT_FILED", DBField)
        GetUpQry = GetUpQry.Replace("_@TABLE", DBTable)
        GetLastQry = GetLastQryTemplate.Replace("_@FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@SELECT_FILED", DBField)
        GetLastQry = GetLastQry.Replace("_@TABLE", DBTable)
        GetDownQry = GetDownQryTemplate.Replace("_@FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@SELECT_FILED", DBField)
        GetDownQry = GetDownQry.Replace("_@TABLE", DBTable)
        IsExistQry = IsExistQryTemplate.Replace("_@FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@SELECT_FILED", DBField)
        IsExistQry = IsExistQry.Replace("_@TABLE", DBTable)
    End Sub

    ''' <summary>
    ''' The caller supplies finished SQL. Any _@KEY in these strings is replaced with the escaped
    ''' text at run time, and each query must return a column named DB_Field because results are
    ''' read by that name.
    ''' </summary>
    Public Sub InitControlCustom(ByVal SqlConn As SqlConnection, _
                           ByVal DB_Field As String, _
                           ByVal DB_Table As String, _
                           ByVal Search_Query As String, _
                           ByVal Count_Item As String, _
                           ByVal GetTop_Qry As String, _
                           ByVal GetUp_Qry As String, _
                           ByVal GetLast_Qry As String, _
                           ByVal GetDown_Qry As String, _
                           ByVal IsExist_Qry As String)

        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = Search_Query
        CountItem = Count_Item
        GetTopQry = GetTop_Qry
        GetUpQry = GetUp_Qry
        GetLastQry = GetLast_Qry
        GetDownQry = GetDown_Qry
        IsExistQry = IsExist_Qry
    End Sub

    ''' <summary>
    ''' Only the search and count queries are set. Turning off PageUp/PageDown keeps the unset
    ''' navigation queries from being run.
    ''' </summary>
    Public Sub InitControlDisableKeyUp(ByVal SqlConn As SqlConnection, _
                           ByVal DB_Field As String, _
                           ByVal DB_Table As String, _
                           ByVal Search_Query As String, _
                           ByVal Count_Item As String)
        ' Do not change field name
        SearchSqlconn = SqlConn
        DBField = DB_Field
        DBTable = DB_Table
        SearchQuery = Search_Query
        CountItem = Count_Item
        UseKeyPageUpDown = False
    End Sub

#End Region

#Region "Event"

    ''' <summary>
    ''' KeyData must equal the bare key, so modifier combinations such as Shift+PageUp are ignored.
    ''' PageUp moves to the previous, smaller key through GetDown, and PageDown moves to the next
    ''' key through GetUp.
    ''' </summary>
    Private Sub PopUpTextBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles popupTextbox.KeyUp
        If UseKeyPageUpDown Then
            If e.KeyData = Keys.PageUp Then
                popupTextbox.Text = GetDown()
                RaiseEvent KeyChange(popupTextbox.Text.Trim)
            ElseIf e.KeyData = Keys.PageDown Then
                popupTextbox.Text = GetUp()
                RaiseEvent KeyChange(popupTextbox.Text.Trim)
            End If
        End If
    End Sub

    Private Sub PopUpTextBox_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles popupTextbox.Popup
        Search()
    End Sub

    ''' <summary>
    ''' A click copies the focused row's key into the textbox but leaves the popup open and raises
    ''' no KeyChange. The IsFocused check ignores clicks made while the grid lacks focus.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.Click
        If GridControl1.IsFocused Then
            If SearchDT.Rows.Count > 0 Then
                popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString
            End If
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridControl1.IsFocused And Not DataUpdating Then
            ' InvalidRowHandle means no row is focused, for example right after an empty fill, so
            ' there is no cell value to read.
            If e.FocusedRowHandle <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString
            End If
        End If
    End Sub

    ''' <summary>
    ''' A double-click commits the selection: it copies the key, closes the popup, then raises
    ''' KeyChange with the new text.
    ''' </summary>
    Private Sub GridControl1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridControl1.DoubleClick
        If GridControl1.IsFocused Then
            If SearchDT.Rows.Count > 0 Then
                popupTextbox.Text = GridView1.GetFocusedRowCellValue(DBField).ToString
                popupTextbox.ClosePopup()
                RaiseEvent KeyChange(popupTextbox.Text.Trim)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter commits whatever text is current. That is normally the key of the row that focus or a
    ''' click last copied in, or the typed text if no row was synced.
    ''' </summary>
    Private Sub GridControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl1.KeyDown
        If e.KeyCode = Keys.Enter Then
            popupTextbox.ClosePopup()
            RaiseEvent KeyChange(popupTextbox.Text.Trim)
        End If
    End Sub

#End Region

End Class
