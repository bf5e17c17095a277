' Moves or lends one asset to a new location and/or responsible user, using SQL Server or MySQL
' according to My.Settings.selectedServer. On load the form reads the type, group, location and
' user lists once into DataTables and binds them to the lookups. Filtering fills assetTable for
' the grid. Choosing a grid row or typing a code fills the detail fields, _old_location and
' lblUserID. btnMove_Click reads those values back, asks for confirmation and calls
' AM05_ASSET_MOVEMENT in a transaction, then reloads the grid and refocuses the moved asset. Every
' database step opens and closes the shared connection field itself.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class AM05

    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' Only one of the two connections gets a connection string in AM05_Load, matching
    ''' selectedServer. Every branch below checks the same setting before opening its connection.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    ''' <summary>
    ''' Location ID of the asset now shown in the detail fields. clearForm empties it, and
    ''' getItemInfo and tbxAssetCode_Leave set it. btnMove_Click sends it as the old location, and
    ''' also as the new location when no destination is chosen.
    ''' </summary>
    Dim _old_location As String
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
    Dim groupSQL As String = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
    Dim locationSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"
    ''' <summary>
    ''' The SQL Server form joins the names with +. usermySQL below does the same with CONCAT_WS for
    ''' MySQL. Both alias the result USER_FULLNAME, which lkupUser and showHolderAndLocation read.
    ''' </summary>
    Dim userSQL As String = "SELECT USER_ID, USER_FIRSTNAME + ' ' + USER_LASTNAME USER_FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"
    Dim usermySQL As String = "SELECT USER_ID, CONCAT_WS(' ',USER_FIRSTNAME,USER_LASTNAME) USER_FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"

    ''' <summary>
    ''' Focuses the first row, searching from index 0, whose ColumnName cell equals SearchText, and
    ''' returns that row handle. When nothing matches, the returned handle is compared with
    ''' InvalidRowHandle by btnMove_Click.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, _
    ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, _
    ByVal ColumnName As String, _
    ByVal SearchText As String) As Integer
        Dim TableView As DevExpress.XtraGrid.Views.Base.ColumnView
        TableView = GridCtr.MainView
        Dim FindRow As Integer = 0
        Try
            Dim Column As DevExpress.XtraGrid.Columns.GridColumn
            Column = TableView.Columns(ColumnName)
            ' Focusing the row raises assetGridView_FocusedRowChanged, so the detail fields
            ' refresh from the found row.
            FindRow = TableView.LocateByValue(0, Column, SearchText)
            ' GridCtr.Tag reads "FINDING" only while the focus change runs and is reset to Nothing
            ' straight after.
            GridCtr.Tag = "FINDING"
            GridViewCtr.FocusedRowHandle = FindRow
            GridCtr.Tag = Nothing
        Catch ex As Exception
            ' On an exception the message is shown and FindRow is returned as it stood, which is 0
            ' if LocateByValue never returned.
            MsgBox(ex.Message)
        End Try
        Return FindRow
    End Function
    Private Sub loadtable()
        ' All three filter lookups need text. Otherwise nothing is queried and the grid keeps its
        ' current rows.
        If lkupType.Text <> "" And lkupGroup.Text <> "" And lkupLocation.Text <> "" Then
            tbxAssetCode.Text = ""
            ' The detail fields are reset first, so no values from a row that may no longer be
            ' listed stay on screen.
            clearForm()
            Dim sqlSQL As String
            Dim mysqlSQL As String
            If My.Settings.selectedServer = "SQL Server" Then
                ' The LEFT JOIN keeps assets that have no ASSET_DEPRE_INFO row, with the D columns
                ' null. Style 103 returns dates as dd/mm/yyyy text, so getItemInfo can copy them
                ' straight into text boxes. The three *_NAME columns come back as empty strings on
                ' every row.
                sqlSQL = " SELECT A.ASSET_CODE " & _
                " ,A.ASSET_TYPE " & _
                " ,A.ASSET_GROUP " & _
                " ,A.ASSET_LOCATION " & _
                " ,A.RESP_USER_ID " & _
                " ,A.AC_CODE " & _
                " ,A.AC_CODE_DEPRE " & _
                " ,A.AC_CODE_ACC " & _
                " ,A.PURCHASE_CODE " & _
                " ,A.MODEL_THA " & _
                " ,A.MODEL_ENG " & _
                " ,A.QTY " & _
                " ,A.BUY_PRICE " & _
                " ,A.CAL_PRICE " & _
                " ,CONVERT(VARCHAR(10), A.BUY_DATE, 103) BUY_DATE " & _
                " ,A.LIFE " & _
                " ,CONVERT(VARCHAR(10), A.EXPIRE_DATE, 103) EXPIRE_DATE " & _
                " ,A.REFERENCE " & _
                " ,A.REMARK " & _
                " ,A.IMAGE " & _
                " ,A.STATUS " & _
                " ,CONVERT(VARCHAR(10), A.STATUS_DATE, 103) STATUS_DATE " & _
                " ,A.STATUS_DETAIL " & _
                " ,CONVERT(VARCHAR(10), A.INSTALL_DATE, 103) INSTALL_DATE " & _
                " ,A.CANCEL_FLAG " & _
                " ,A.OLD_ASSET_CODE " & _
                " ,D.DEPRE_TYPE " & _
                " ,D.DEPRE_RATE " & _
                " ,CONVERT(VARCHAR(10), D.DEPRE_DATE, 103) DEPRE_DATE " & _
                " ,D.DEPRE_TOTAL " & _
                " ,D.DIV_FLAG " & _
                " ,D.SCRAP_VALUE " & _
                " ,D.SCRAP_FLAG " & _
                " ,D.TRANS_FLAG " & _
                " ,'' AC_CODE_NAME " & _
                " ,'' AC_CODE_DEPRE_NAME " & _
                " ,'' AC_CODE_ACC_NAME " & _
                " FROM ASSET_ITEM A LEFT JOIN ASSET_DEPRE_INFO D ON A.ASSET_CODE = D.ASSET_CODE " & _
                " WHERE ((@ASSET_TYPE = 'All') OR (A.ASSET_TYPE = @ASSET_TYPE)) " & _
                "AND ((@ASSET_GROUP = 'All') OR (A.ASSET_GROUP = @ASSET_GROUP)) " & _
                " AND ((@ASSET_LOCATION = 'All') OR (A.ASSET_LOCATION = @ASSET_LOCATION)) " & _
                " ORDER BY A.ASSET_CODE ASC "

                ' Each parameter appears twice in the WHERE clause but is bound once. Passing
                ' "All" makes its OR test true and drops that filter. For example, type "All" with
                ' group "G1" and location "All" returns every asset in group G1.
                Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                sqlCmd.CommandText = sqlSQL
                sqlCmd.Parameters.AddWithValue("@ASSET_TYPE", lkupType.EditValue.ToString)
                sqlCmd.Parameters.AddWithValue("@ASSET_GROUP", lkupGroup.EditValue.ToString)
                sqlCmd.Parameters.AddWithValue("@ASSET_LOCATION", lkupLocation.EditValue.ToString)
                sqlconn.Open()
                Dim sqlAdapter As New SqlDataAdapter(sqlCmd)
                ' Without Clear, Fill would add the new result to the rows already in assetTable.
                assetTable.Clear()
                sqlAdapter.Fill(assetTable)
                sqlconn.Close()
            Else
                ' Same result shape as the SQL Server query. DATE_FORMAT '%d/%m/%Y' gives the same
                ' dd/mm/yyyy text, and ?name parameters replace @name.
                mysqlSQL = " SELECT A.ASSET_CODE " & _
                " ,A.ASSET_TYPE " & _
                " ,A.ASSET_GROUP " & _
                " ,A.ASSET_LOCATION " & _
                " ,A.RESP_USER_ID " & _
                " ,A.AC_CODE " & _
                " ,A.AC_CODE_DEPRE " & _
                " ,A.AC_CODE_ACC " & _
                " ,A.PURCHASE_CODE " & _
                " ,A.MODEL_THA " & _
                " ,A.MODEL_ENG " & _
                " ,A.QTY " & _
                " ,A.BUY_PRICE " & _
                " ,A.CAL_PRICE " & _
                " ,DATE_FORMAT(A.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                " ,A.LIFE " & _
                " ,DATE_FORMAT(A.EXPIRE_DATE, '%d/%m/%Y') EXPIRE_DATE " & _
                " ,A.REFERENCE " & _
                " ,A.REMARK " & _
                " ,A.IMAGE " & _
                " ,A.STATUS " & _
                " ,DATE_FORMAT(A.STATUS_DATE, '%d/%m/%Y') STATUS_DATE " & _
                " ,A.STATUS_DETAIL " & _
                " ,DATE_FORMAT(A.INSTALL_DATE, '%d/%m/%Y') INSTALL_DATE " & _
                " ,A.CANCEL_FLAG " & _
                " ,A.OLD_ASSET_CODE " & _
                " ,D.DEPRE_TYPE " & _
                " ,D.DEPRE_RATE " & _
                " ,DATE_FORMAT(D.DEPRE_DATE, '%d/%m/%Y') DEPRE_DATE " & _
                " ,D.DEPRE_TOTAL " & _
                " ,D.DIV_FLAG " & _
                " ,D.SCRAP_VALUE " & _
                " ,D.SCRAP_FLAG " & _
                " ,D.TRANS_FLAG " & _
                " ,'' AC_CODE_NAME " & _
                " ,'' AC_CODE_DEPRE_NAME " & _
                " ,'' AC_CODE_ACC_NAME " & _
                " FROM ASSET_ITEM A LEFT JOIN ASSET_DEPRE_INFO D ON A.ASSET_CODE = D.ASSET_CODE " & _
                " WHERE ((?ASSET_TYPE = 'All') OR (A.ASSET_TYPE = ?ASSET_TYPE)) " & _
                "AND ((?ASSET_GROUP = 'All') OR (A.ASSET_GROUP = ?ASSET_GROUP)) " & _
                " AND ((?ASSET_LOCATION = 'All') OR (A.ASSET_LOCATION = ?ASSET_LOCATION)) " & _
                " ORDER BY A.ASSET_CODE ASC "

                Dim mysqlCmd As MySqlCommand = mysqlconn.CreateCommand
                mysqlCmd.CommandText = mysqlSQL
                mysqlCmd.Parameters.AddWithValue("?ASSET_TYPE", lkupType.EditValue.ToString)
                mysqlCmd.Parameters.AddWithValue("?ASSET_GROUP", lkupGroup.EditValue.ToString)
                mysqlCmd.Parameters.AddWithValue("?ASSET_LOCATION", lkupLocation.EditValue.ToString)
                mysqlconn.Open()
                Dim mysqlAdapter As New MySqlDataAdapter(mysqlCmd)
                assetTable.Clear()
                mysqlAdapter.Fill(assetTable)
                mysqlconn.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns main.mnuAM05 back on once this form closes.
    ''' </summary>
    Private Sub AM05_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAM05.Enabled = True
    End Sub
    Private Sub AM05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The connection string must be set before clearForm and initialData run, because
        ' initialData opens the connection.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
        clearForm()
        initialData()
    End Sub
    ''' <summary>
    ''' Resets the detail side of the form only. The filter lookups, lkupLocation2 and the grid are
    ''' left as they are.
    ''' </summary>
    Private Sub clearForm()
        tbxAssetCode.Text = ""
        tbxModelEN.Text = ""
        tbxModelTH.Text = ""
        tbxBuyDate.Text = ""
        tbxReference.Text = ""
        tbxRemark.Text = ""

        lblLocation.Text = "-"
        lblUserID.Text = "-"
        lblUserName.Text = "-"

        ' Unchecking chkClear also re-enables lkupUser, through chkClear_CheckStateChanged.
        chkClear.Checked = False
        _old_location = ""

        ' The fixed en-US culture keeps a Gregorian dd/MM/yyyy date whatever the machine culture
        ' is. The same format is used in tbxTransferDate_Leave.
        tbxTransferDate.Text = Date.Now.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
    End Sub
    ''' <summary>
    ''' Reads the four lookup tables over one open connection, then binds the lookups from the
    ''' in-memory tables, so later filtering of groups needs no database call.
    ''' </summary>
    Private Sub initialData()
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)
            g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)
            g.fillDataTableForSQL(sqlconn, userSQL, userTable)

            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            ' lkupGroup starts with the filter TYPE_ID = NULL. lkupType_EditValueChanged refills
            ' it once a type is picked.
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            ' lkupLocation and lkupLocation2 share locationTable. The first filters the grid; the
            ' second is read by btnMove_Click as the destination.
            g.fillLookupFromDT(locationTable, lkupLocation2, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(userTable, lkupUser, "", "", "USER_ID", "USER_FULLNAME", "USER_ID", "USER_ID")
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            g.fillDataTableForMySQL(mysqlconn, groupSQL, groupTable)
            g.fillDataTableForMySQL(mysqlconn, locationSQL, locationTable)
            g.fillDataTableForMySQL(mysqlconn, usermySQL, userTable)

            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            g.fillLookupFromDT(locationTable, lkupLocation2, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(userTable, lkupUser, "", "", "USER_ID", "USER_FULLNAME", "USER_ID", "USER_ID")
            mysqlconn.Close()
        End If
        ' The grid starts empty until btnFilter_Click runs loadtable.
        assetTable.Clear()
    End Sub
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        loadtable()
    End Sub
    Private Sub assetGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles assetGridView.FocusedRowChanged
        ' Details load only when exactly one row is selected and its handle is zero or more. Group
        ' rows and other special rows have negative handles.
        If assetGridView.RowCount > 0 And assetGridView.SelectedRowsCount = 1 Then
            If assetGridView.GetSelectedRows()(0) > -1 Then
                getItemInfo()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the focused row into the detail fields. A DBNull cell becomes an empty string through
    ''' ToString. The dates are already dd/mm/yyyy text from loadtable's query.
    ''' </summary>
    Private Sub getItemInfo()
        tbxAssetCode.Text = assetGridView.GetFocusedRowCellValue("ASSET_CODE").ToString
        tbxModelTH.Text = assetGridView.GetFocusedRowCellValue("MODEL_THA").ToString
        tbxModelEN.Text = assetGridView.GetFocusedRowCellValue("MODEL_ENG").ToString
        tbxBuyDate.Text = assetGridView.GetFocusedRowCellValue("BUY_DATE").ToString
        tbxReference.Text = assetGridView.GetFocusedRowCellValue("REFERENCE").ToString
        tbxRemark.Text = assetGridView.GetFocusedRowCellValue("REMARK").ToString
        _old_location = assetGridView.GetFocusedRowCellValue("ASSET_LOCATION").ToString
        ' lblUserID ends up as the stored user ID, or "-" when the row has none or it is not in
        ' userTable. btnMove_Click relies on this.
        showHolderAndLocation(assetGridView.GetFocusedRowCellValue("RESP_USER_ID").ToString, _old_location)
    End Sub

    ''' <summary>
    ''' Shows the asset's responsible user and location by their IDs, for a chosen row and a typed code.
    ''' </summary>
    Private Sub showHolderAndLocation(ByVal respUserId As String, ByVal locationId As String)
        ' An ID that is empty or missing from userTable shows "-".
        lblUserID.Text = "-"
        lblUserName.Text = "-"
        ' An empty ID skips the lookup, leaving both labels at "-".
        If respUserId <> "" Then
            If userTable.Rows.Count > 0 Then
                Dim dr() As DataRow
                ' The ID is quoted into the filter: "U01" gives USER_ID = 'U01'. Only the first
                ' match is shown.
                dr = userTable.Select("USER_ID = '" & respUserId & "'", "")
                If dr.Length > 0 Then
                    lblUserID.Text = dr(0)("USER_ID").ToString
                    lblUserName.Text = dr(0)("USER_FULLNAME").ToString
                End If
            End If
        End If

        ' If locationTable has no rows, lblLocation keeps whatever text it already had.
        If locationTable.Rows.Count > 0 Then
            Dim dr() As DataRow
            dr = locationTable.Select("LOCATION_ID = '" & locationId & "'", "")
            If dr.Length > 0 Then
                lblLocation.Text = dr(0)("LOCATION_NAME_ENG").ToString
            Else
                lblLocation.Text = "-"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refills lkupGroup from groupTable. "All" shows every group. Any other type narrows the list
    ''' to that type's groups.
    ''' </summary>
    Private Sub lkupType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lkupType.EditValueChanged
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            If lkupType.Text = "All" Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                ' The lookup's Text is placed unquoted into the filter, so Text "3" gives TYPE_ID
                ' = 3.
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & lkupType.Text, "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads one asset by exact code when the code box loses focus. A blank box resets the form
    ''' instead.
    ''' </summary>
    Private Sub tbxAssetCode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAssetCode.Leave
        If tbxAssetCode.Text = "" Then
            clearForm()
            Exit Sub
        End If
        Dim found As Boolean = False
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                Dim sqlquery As String
                Dim reader As SqlDataReader
                Dim command As SqlCommand = sqlconn.CreateCommand
                ' REFERENCE is aliased REF, and the reader below reads it under that name.
                ' BUY_DATE uses style 103, like loadtable.
                sqlquery = "SELECT ASSET_CODE " & _
                " ,ASSET_LOCATION " & _
                " ,RESP_USER_ID " & _
                " ,MODEL_THA " & _
                " ,MODEL_ENG " & _
                " ,CONVERT(VARCHAR(10), BUY_DATE, 103) BUY_DATE " & _
                " ,REFERENCE REF " & _
                " ,REMARK " & _
                " FROM ASSET_ITEM " & _
                "WHERE ASSET_CODE = @ASSET_CODE "

                command.CommandText = sqlquery
                command.Parameters.AddWithValue("@ASSET_CODE", tbxAssetCode.Text)
                reader = command.ExecuteReader
                ' At most one row is read. tbxAssetCode then takes the stored code, which can
                ' differ from the typed text where the database comparison treats them as equal.
                If reader.Read Then
                    found = True

                    tbxAssetCode.Text = reader("ASSET_CODE").ToString
                    tbxModelTH.Text = reader("MODEL_THA").ToString
                    tbxModelEN.Text = reader("MODEL_ENG").ToString
                    tbxBuyDate.Text = reader("BUY_DATE").ToString
                    tbxReference.Text = reader("REF").ToString
                    tbxRemark.Text = reader("REMARK").ToString
                    _old_location = reader("ASSET_LOCATION").ToString
                    ' Holds the raw ID only until showHolderAndLocation overwrites it after the
                    ' connection closes.
                    lblUserID.Text = reader("RESP_USER_ID").ToString
                Else
                    found = False
                End If
                reader.Close()
            Catch ex As Exception
                ' After an exception found stays False, so the not-found path below also runs.
                g.sendError(ex.Message)
            End Try
            sqlconn.Close()
        Else
            mysqlconn.Open()
            Try
                Dim mysqlquery As String
                Dim myreader As MySqlDataReader
                Dim mycommand As MySqlCommand = mysqlconn.CreateCommand
                ' MySQL form of the same lookup, with DATE_FORMAT for the dd/mm/yyyy text.
                mysqlquery = "SELECT ASSET_CODE " & _
                " ,ASSET_LOCATION " & _
                " ,RESP_USER_ID " & _
                " ,MODEL_THA " & _
                " ,MODEL_ENG " & _
                " ,DATE_FORMAT(BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                " ,REFERENCE REF " & _
                " ,REMARK " & _
                " FROM ASSET_ITEM " & _
                "WHERE ASSET_CODE = ?ASSET_CODE "


                mycommand.CommandText = mysqlquery
                mycommand.Parameters.AddWithValue("?ASSET_CODE", tbxAssetCode.Text)
                myreader = mycommand.ExecuteReader
                If myreader.Read Then
                    found = True

                    tbxAssetCode.Text = myreader("ASSET_CODE").ToString
                    tbxModelTH.Text = myreader("MODEL_THA").ToString
                    tbxModelEN.Text = myreader("MODEL_ENG").ToString
                    tbxBuyDate.Text = myreader("BUY_DATE").ToString
                    tbxReference.Text = myreader("REF").ToString
                    tbxRemark.Text = myreader("REMARK").ToString
                    _old_location = myreader("ASSET_LOCATION").ToString
                    lblUserID.Text = myreader("RESP_USER_ID").ToString
                Else
                    found = False
                End If
                myreader.Close()
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
            mysqlconn.Close()
        End If

        ' A typed code shows its holder and location as a chosen row does: btnMove_Click sends
        ' lblUserID as the old user.
        If found Then showHolderAndLocation(lblUserID.Text, _old_location)
        If found = False Then
            ' An unknown code shows an error, wipes the form and returns the cursor to the code
            ' box.
            g.sendError("ไม่พบทรัพย์สินดังกล่าว")
            clearForm()
            tbxAssetCode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Both checks show the same message. tbxBuyDate is filled only from a loaded asset, so an
    ''' asset with no BUY_DATE, or a code never loaded, is refused.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxAssetCode.Text = "" Then
            g.sendError("กรุณาเลือกทรัพย์สินที่ต้องการทำรายการ")
            Return False
        End If
        If tbxBuyDate.Text = "" Then
            g.sendError("กรุณาเลือกทรัพย์สินที่ต้องการทำรายการ")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds a confirmation from the current state, then runs AM05_ASSET_MOVEMENT with the same
    ''' decisions repeated per engine. The three branch tests must stay in step with the message
    ''' text.
    ''' </summary>
    Private Sub btnMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        If checkData() = False Then
            Exit Sub
        End If
        Dim _message As String = ""
        Dim old_location As String
        Dim _new_location As String = ""
        Dim _new_user As String = ""
        Dim _old_user As String = ""

        old_location = _old_location
        ' Taken as displayed, so it is "-" when the asset has no known holder, and that value goes
        ' to P_OLD_USER.
        _old_user = lblUserID.Text
        ' An empty or "All" destination, checked on both EditValue and Text, means the location
        ' stays. The procedure then receives _old_location as the new one.
        If lkupLocation2.EditValue = "" Or lkupLocation2.Text = "" Or lkupLocation2.EditValue = "All" Or lkupLocation2.Text = "All" Then
            _new_location = "สถานที่เดิม"
        Else
            _new_location = "สถานที่รหัส : " & lkupLocation2.EditValue
        End If

        ' A disabled lkupUser means chkClear is ticked and the holder is to be removed.
        If lkupUser.Enabled Then
            If lkupUser.EditValue = "All" Or lkupUser.Text = "All" Or lkupUser.EditValue = "" Or lkupUser.Text = "" Then
                _new_user = "ผู้รับผิดชอบเดิม"
            Else
                _new_user = "ผู้ใช้งานรหัส : " & lkupUser.EditValue
            End If
        Else
            _new_user = "ลบข้อมูลผู้รับผิดชอบหรือผู้ยืม"
        End If
        ' The message shows the raw _old_location ID and lblUserID, followed by the two
        ' descriptions built above.
        _message = "รายละเอียดการยืมหรือย้ายทรัพย์สิน" & vbCrLf & "จากสถานที่รหัส " & _old_location & " และผู้ใช้งานรหัส : " & lblUserID.Text & vbCrLf & "ไปยัง" & _new_location & " และ" & _new_user & vbCrLf & vbCrLf & "ยืนยันการทำรายการต่อหรือไม่?"
        If g.sendYesNo(_message) = Windows.Forms.DialogResult.Yes Then
            'Update
            Dim flagUpdated As Boolean = False
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                ' The command must carry the open transaction to run on this connection. Commit
                ' happens only after ExecuteNonQuery succeeds.
                Dim st As SqlTransaction = sqlconn.BeginTransaction
                Try
                    Dim sqlCmd As SqlCommand = sqlconn.CreateCommand
                    sqlCmd.CommandText = "[AM05_ASSET_MOVEMENT]"
                    sqlCmd.CommandType = CommandType.StoredProcedure
                    sqlCmd.Transaction = st
                    sqlCmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text.Trim)
                    sqlCmd.Parameters.AddWithValue("@P_OLD_LOCATION", _old_location.Trim)
                    sqlCmd.Parameters.AddWithValue("@P_OLD_USER", _old_user)
                    If lkupLocation2.EditValue = "" Or lkupLocation2.Text = "" Or lkupLocation2.EditValue = "All" Or lkupLocation2.Text = "All" Then
                        sqlCmd.Parameters.AddWithValue("@P_NEW_LOCATION", _old_location)
                    Else
                        sqlCmd.Parameters.AddWithValue("@P_NEW_LOCATION", lkupLocation2.EditValue)
                    End If
                    ' P_NEW_USER cases: with chkClear ticked, null. With no pick and no current
                    ' holder ("-"), null. With no pick and holder U01, U01. With U02 picked, U02.
                    If lkupUser.Enabled Then
                        If lkupUser.EditValue = "All" Or lkupUser.Text = "All" Or lkupUser.EditValue = "" Or lkupUser.Text = "" Then
                            If lblUserID.Text = "-" Then
                                sqlCmd.Parameters.AddWithValue("@P_NEW_USER", DBNull.Value)
                            Else
                                sqlCmd.Parameters.AddWithValue("@P_NEW_USER", _old_user)
                            End If
                        Else
                            sqlCmd.Parameters.AddWithValue("@P_NEW_USER", lkupUser.EditValue)
                        End If
                    Else
                        sqlCmd.Parameters.AddWithValue("@P_NEW_USER", DBNull.Value)
                    End If
                    sqlCmd.Parameters.AddWithValue("@P_TRANSFER_DATE", g.dateConvert(tbxTransferDate.Text))
                    sqlCmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    sqlCmd.ExecuteNonQuery()
                    st.Commit()
                    flagUpdated = True
                Catch ex As Exception
                    ' Any failure rolls back the procedure's work and leaves flagUpdated False, so
                    ' no reload happens.
                    st.Rollback()
                    flagUpdated = False
                    g.sendError(ex.Message)
                End Try
                sqlconn.Close()
            Else
                mysqlconn.Open()
                ' Same call and parameter rules as the SQL Server branch, with ?-prefixed names.
                Dim mst As MySqlTransaction = mysqlconn.BeginTransaction
                Try
                    Dim mysqlCmd As MySqlCommand = mysqlconn.CreateCommand
                    mysqlCmd.CommandText = "AM05_ASSET_MOVEMENT"
                    mysqlCmd.CommandType = CommandType.StoredProcedure
                    mysqlCmd.Transaction = mst
                    mysqlCmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text.Trim)
                    mysqlCmd.Parameters.AddWithValue("?P_OLD_LOCATION", _old_location.Trim)
                    mysqlCmd.Parameters.AddWithValue("?P_OLD_USER", _old_user)
                    If lkupLocation2.EditValue = "" Or lkupLocation2.Text = "" Or lkupLocation2.EditValue = "All" Or lkupLocation2.Text = "All" Then
                        mysqlCmd.Parameters.AddWithValue("?P_NEW_LOCATION", _old_location)
                    Else
                        mysqlCmd.Parameters.AddWithValue("?P_NEW_LOCATION", lkupLocation2.EditValue)
                    End If
                    If lkupUser.Enabled Then
                        If lkupUser.EditValue = "All" Or lkupUser.Text = "All" Or lkupUser.EditValue = "" Or lkupUser.Text = "" Then
                            If lblUserID.Text = "-" Then
                                mysqlCmd.Parameters.AddWithValue("?P_NEW_USER", DBNull.Value)
                            Else
                                mysqlCmd.Parameters.AddWithValue("?P_NEW_USER", _old_user)
                            End If
                        Else
                            mysqlCmd.Parameters.AddWithValue("?P_NEW_USER", lkupUser.EditValue)
                        End If
                    Else
                        mysqlCmd.Parameters.AddWithValue("?P_NEW_USER", DBNull.Value)
                    End If

                    mysqlCmd.Parameters.AddWithValue("?P_TRANSFER_DATE", g.dateConvert(tbxTransferDate.Text))
                    mysqlCmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    mysqlCmd.ExecuteNonQuery()
                    mst.Commit()
                    flagUpdated = True
                Catch ex As Exception
                    mst.Rollback()
                    flagUpdated = False
                    g.sendError(ex.Message)
                End Try
                mysqlconn.Close()
            End If
            If flagUpdated Then
                g.sendOK("ทำรายการเรียบร้อย")
                ' The code is saved first because loadtable calls clearForm, which empties
                ' tbxAssetCode.
                Dim findItem As String = tbxAssetCode.Text.Trim
                ' If a filter lookup is empty, loadtable does nothing and the search below runs on
                ' the grid as it was.
                loadtable()
                ' FindGridRow already focuses the row it finds. Setting the handle again only
                ' repeats that for a valid handle.
                Dim iFind As Integer = FindGridRow(assetGridCtl, assetGridView, "ASSET_CODE", findItem)
                If iFind <> DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                    assetGridView.FocusedRowHandle = iFind
                End If
                tbxAssetCode.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A blank transfer date becomes today, in the same format clearForm uses.
    ''' </summary>
    Private Sub tbxTransferDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxTransferDate.Leave
        If tbxTransferDate.Text = "" Then
            tbxTransferDate.Text = Date.Now.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
            Exit Sub
        End If
        ' Both outcomes of g.checkDate end the handler, and the text is left as typed.
        If g.checkDate(tbxTransferDate.Text) = True Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Ticking sets lkupUser to "All" and disables it, which btnMove_Click treats as removing the
    ''' holder. Unticking re-enables the lookup but leaves "All", which means keep the current
    ''' holder.
    ''' </summary>
    Private Sub chkClear_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkClear.CheckStateChanged
        If chkClear.Checked Then
            lkupUser.EditValue = "All"
            lkupUser.Enabled = False
        Else
            lkupUser.Enabled = True
        End If
    End Sub
End Class
