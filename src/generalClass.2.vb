''' <summary>
''' A shared toolkit of helpers for WinForms screens: filling DataTables and DevExpress LookUpEdit
''' controls from SQL Server or MySQL queries, editing in-memory DataTables, showing message boxes,
''' and handling dates written as day/month/year strings. Every query helper catches its own
''' exceptions and reports them through sendError, so callers get no exception back and must check
''' the target table or control themselves. The date helpers build on one another: dateCompare
''' reorders each input through dateConvert before parsing it. The menu helpers set Enabled or
''' Visibility on items of main, and ConfigLoader reads an INI file to find which configured
''' database entries match this machine's address.
''' </summary>
Public Class generalClass

#Region "Constant for Respond dialog"
    ''' <summary>
    ''' Captions used as the message box titles by sendOK, sendFailed, sendYesNo and sendError.
    ''' </summary>
    Private _respondOK As String = "Process complete"
    Private _respondFailed As String = "Process failed"
    Private _respondYesNo As String = "Process confirmation"
    Private _respondError As String = "AM system error"

#End Region

#Region "Constructor"

#End Region

#Region "Sub,Function"
    'Function for add record to DataTable
    Public Sub addRowForDataTableFor2Col(ByVal tableName As DataTable, ByVal colName1 As String, ByVal colName2 As String, ByVal colValue1 As String, ByVal colValue2 As String)
        Dim rowLocal As DataRow
        ' NewRow gives a detached row with the table's schema; columns other than the two named
        ' keep their defaults until the row is added.
        rowLocal = tableName.NewRow


        ' Both column names must already exist in the table, otherwise the indexer throws before
        ' the row is added.
        rowLocal.Item(colName1) = colValue1
        rowLocal.Item(colName2) = colValue2
        tableName.Rows.Add(rowLocal)
    End Sub

    'Function for delete record on DataTable
    Public Sub deleteRowFromDataTable(ByVal tableName As DataTable, ByVal keySearch As String, ByVal keyValue As String)
        Dim strSelect As String
        Dim rowsLocal() As DataRow

        If tableName.Rows.Count > 0 Then
            ' Single quotes in the value are doubled so the filter expression stays well formed,
            ' e.g. O'Neil becomes the filter Code = 'O''Neil'.
            strSelect = keySearch & " = '" & Replace(keyValue, "'", "''") & "'"
            ' An empty sort string keeps the table's own row order, so rowsLocal(0) is the first
            ' matching row in that order.
            rowsLocal = tableName.Select(strSelect, "")

            If rowsLocal.Length > 0 Then
                ' Only the first match is removed, even when several rows share the key.
                ' Rows.Remove drops the row from the collection rather than marking it Deleted.
                tableName.Rows.Remove(rowsLocal(0))
            End If
        End If
    End Sub

    'Add Data to Data Table Class
    Public Sub fillDataTableForSQL(ByVal sqlconnection As SqlClient.SqlConnection, ByVal sqlCmdTxt As String, ByVal inputDataTable As DataTable)
        Dim sqlcmd As SqlClient.SqlCommand
        Dim sqlCommand As SqlClient.SqlCommand
        Dim sqlDa As SqlClient.SqlDataAdapter

        Try
            'Create new object
            sqlcmd = sqlconnection.CreateCommand
            sqlcmd.CommandText = sqlCmdTxt
            sqlCommand = sqlcmd
            sqlDa = New SqlClient.SqlDataAdapter
            sqlDa.SelectCommand = sqlCommand

            ' Clearing first makes the table hold only this query's result instead of appending to
            ' earlier rows.
            inputDataTable.Clear()
            ' The adapter opens and closes the connection itself when it is closed, so callers
            ' need not open it.
            sqlDa.Fill(inputDataTable)

        Catch ex As Exception
            ' Errors are shown rather than rethrown; a failure after Clear leaves the table empty.
            sendError(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as fillDataTableForSQL, using the MySQL connector's command and adapter types.
    ''' </summary>
    Public Sub fillDataTableForMySQL(ByVal mysqlconnection As MySql.Data.MySqlClient.MySqlConnection, ByVal sqlCmdTxt As String, ByVal inputDataTable As DataTable)
        Dim mySqlcmd As MySql.Data.MySqlClient.MySqlCommand
        Dim mySqlCommand As MySql.Data.MySqlClient.MySqlCommand
        Dim mySqlDa As MySql.Data.MySqlClient.MySqlDataAdapter

        Try
            'Create new object
            mySqlcmd = mysqlconnection.CreateCommand
            mySqlcmd.CommandText = sqlCmdTxt
            mySqlCommand = mySqlcmd
            mySqlDa = New MySql.Data.MySqlClient.MySqlDataAdapter
            mySqlDa.SelectCommand = mySqlCommand

            ' Clearing first keeps earlier rows from piling up when the same table is refilled.
            inputDataTable.Clear()
            mySqlDa.Fill(inputDataTable)

        Catch ex As Exception
            sendError(ex.Message)
        End Try

    End Sub

    'Add Missing  to lookup
    Public Sub fillLookupFromSQL(ByVal sqlconnection As SqlClient.SqlConnection, ByVal sqlCmdTxt As String, ByVal fieldName1 As String, ByVal fieldName2 As String, ByVal displayField As String, ByVal valueField As String, ByVal inputLookUp As DevExpress.XtraEditors.LookUpEdit)
        Dim sqlcmd As SqlClient.SqlCommand
        Dim sqlCommand As SqlClient.SqlCommand
        Dim dataTable As DataTable
        Dim sqlDa As SqlClient.SqlDataAdapter

        Try
            'Create new object

            sqlcmd = sqlconnection.CreateCommand
            sqlcmd.CommandText = sqlCmdTxt
            sqlCommand = sqlcmd
            ' Each call binds a fresh table, so the lookup never shares rows with an earlier fill.
            dataTable = New DataTable
            sqlDa = New SqlClient.SqlDataAdapter
            sqlDa.SelectCommand = sqlCommand

            'Put SQL into Dataset

            sqlDa.Fill(dataTable)

            'lookUp Prepare
            inputLookUp.Properties.DataSource = dataTable
            ' Columns(0) and Columns(1) must already be defined on the lookup; with fewer columns
            ' the index throws and the error is reported through sendError.
            inputLookUp.Properties.Columns(0).FieldName = fieldName1
            inputLookUp.Properties.Columns(1).FieldName = fieldName2
            inputLookUp.Properties.DisplayMember = displayField
            inputLookUp.Properties.ValueMember = valueField

        Catch ex As Exception
            ' The error path skips the binding but still falls through to the reset below.
            sendError(ex.Message)
        End Try
        ' Runs whether or not the query succeeded, so the popup is always closed and any previous
        ' selection cleared after a refill.
        inputLookUp.ClosePopup()
        inputLookUp.EditValue = Nothing
    End Sub

    ''' <summary>
    ''' MySQL counterpart of fillLookupFromSQL, with the same column rules and the same reset after
    ''' the Try block.
    ''' </summary>
    Public Sub fillLookupFromMySQL(ByVal mysqlconnection As MySql.Data.MySqlClient.MySqlConnection, ByVal sqlCmdTxt As String, ByVal fieldName1 As String, ByVal fieldName2 As String, ByVal displayField As String, ByVal valueField As String, ByVal inputLookUp As DevExpress.XtraEditors.LookUpEdit)
        Dim mySqlcmd As MySql.Data.MySqlClient.MySqlCommand
        Dim mySqlCommand As MySql.Data.MySqlClient.MySqlCommand
        Dim dataTable As DataTable
        Dim mySqlDa As MySql.Data.MySqlClient.MySqlDataAdapter

        Try
            'Create new object

            mySqlcmd = mysqlconnection.CreateCommand
            mySqlcmd.CommandText = sqlCmdTxt
            mySqlCommand = mySqlcmd
            dataTable = New DataTable
            mySqlDa = New MySql.Data.MySqlClient.MySqlDataAdapter
            mySqlDa.SelectCommand = mySqlCommand

            'Put SQL into Dataset

            mySqlDa.Fill(dataTable)

            'lookUp Prepare
            inputLookUp.Properties.DataSource = dataTable
            ' As in the SQL Server version, the lookup must already carry at least two columns.
            inputLookUp.Properties.Columns(0).FieldName = fieldName1
            inputLookUp.Properties.Columns(1).FieldName = fieldName2
            inputLookUp.Properties.DisplayMember = displayField
            inputLookUp.Properties.ValueMember = valueField

        Catch ex As Exception
            sendError(ex.Message)
        End Try
        inputLookUp.ClosePopup()
        inputLookUp.EditValue = Nothing
    End Sub

    'Add lookup from datatable
    Public Sub fillLookupFromDT(ByVal inputDataTable As DataTable, ByVal inputLookUp As DevExpress.XtraEditors.LookUpEdit, ByVal condition As String, ByVal sorting As String, ByVal fieldName1 As String, ByVal fieldName2 As String, ByVal displayField As String, ByVal valueField As String)
        Dim dataRows() As DataRow
        Dim dataRowLocal As DataRow
        Dim dataTableLocal As DataTable
        Dim dataRowLocalBlank As DataRow
        Dim ctr As Integer

        Try
            ' Rows are filtered and sorted from the caller's table; an empty condition selects
            ' every row.
            dataRows = inputDataTable.Select(condition, sorting)

            ' The "All" row is added only when something matched; with no match the lookup is
            ' unbound instead.
            If dataRows.Length > 0 Then
                dataTableLocal = New DataTable
                ' Columns added by name alone are String typed, so every copied value below is
                ' stored as text.
                dataTableLocal.Columns.Add(fieldName1)
                dataTableLocal.Columns.Add(fieldName2)

                dataRowLocalBlank = dataTableLocal.NewRow

                ' Row 0 of the bound table is always the "All"/"View all" entry, ahead of the real
                ' rows.
                dataRowLocalBlank.Item(fieldName1) = "All"
                dataRowLocalBlank.Item(fieldName2) = "View all"

                dataTableLocal.Rows.Add(dataRowLocalBlank)

                For ctr = 0 To dataRows.Length - 1
                    dataRowLocal = dataTableLocal.NewRow
                    ' Values are copied with ToString, so DBNull becomes an empty string rather
                    ' than a null cell.
                    dataRowLocal.Item(fieldName1) = dataRows(ctr).Item(fieldName1).ToString
                    dataRowLocal.Item(fieldName2) = dataRows(ctr).Item(fieldName2).ToString
                    dataTableLocal.Rows.Add(dataRowLocal)
                Next

                'lookUp Prepare
                inputLookUp.Properties.DataSource = dataTableLocal
                inputLookUp.Properties.Columns(0).FieldName = fieldName1
                inputLookUp.Properties.Columns(1).FieldName = fieldName2
                inputLookUp.Properties.DisplayMember = displayField
                inputLookUp.Properties.ValueMember = valueField
            Else

                ' Clearing the source leaves the lookup with nothing to pick when no row meets the
                ' condition.
                inputLookUp.Properties.DataSource = Nothing

            End If
        Catch ex As Exception
            sendError(ex.Message)
        End Try
        ' Always resets the lookup, so no stale selection survives a rebind or a failure.
        inputLookUp.ClosePopup()
        inputLookUp.EditValue = Nothing
    End Sub
    'Send OK msg to user
    Public Sub sendOK(ByVal msg As String)
        ' Information icon and a single OK button; the call blocks until the user closes the box.
        MessageBox.Show(msg, _respondOK, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    'Send Error msg to user
    Public Sub sendFailed(ByVal msg As String)
        MessageBox.Show(msg, _respondFailed, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Used by every data helper above to report caught exceptions.
    ''' </summary>
    Public Sub sendError(ByVal msg As String)
        MessageBox.Show(msg, _respondError, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    'Ask YesNo 
    Public Function sendYesNo(ByVal msg As String) As DialogResult
        Dim resultYesNo As DialogResult

        ' Returns DialogResult.Yes or DialogResult.No, since only those two buttons are offered.
        resultYesNo = MessageBox.Show(msg, _respondYesNo, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Return resultYesNo

    End Function

    'Convert Thai date to SQL date
    Public Function dateConvert(ByVal THDate As String) As String
        Dim returnStr As String = String.Empty
        Dim arrayDate As String()

        ' An empty input returns an empty string without splitting.
        If THDate = "" Then
            returnStr = ""
        Else


            ' The input is read as day/month/year; fewer than two slashes makes the indexing below
            ' throw.
            arrayDate = THDate.Split("/"c)


            ' Parts are reordered to year-month-day with zero padding, e.g. "5/3/2024" gives
            ' "2024-03-05" and "5/3/24" gives "0024-03-05".
            returnStr = arrayDate(2).PadLeft(4, "0"c) & "-" & arrayDate(1).PadLeft(2, "0"c) & "-" & arrayDate(0).PadLeft(2, "0"c)
        End If

        Return returnStr
    End Function

    'Check Input date
    Public Function checkDate(ByVal THDate As String) As Boolean
        Dim arrayDate As String()
        Dim monthOnType As Integer
        Dim dateOfFeb As Integer
        Dim tempDate As String
        Dim tempMonth As String
        Dim returnValue As Boolean = False

        ' Expects exactly the same day/month/year layout as dateConvert.
        arrayDate = THDate.Split("/"c)

        tempDate = arrayDate(0)
        ' Converting through Int16 drops leading zeros, so "04" becomes "4" and matches the Case
        ' labels below.
        tempMonth = Convert.ToInt16(arrayDate(1)).ToString

        ' Any year divisible by four gives February 29 days, e.g. "29/2/2024" passes and
        ' "29/2/2023" fails.
        If Convert.ToInt16(arrayDate(2)) Mod 4 = 0 Then
            dateOfFeb = 29
        Else
            dateOfFeb = 28
        End If

        ' Month number picks the day limit; e.g. "31/04/2024" gets a limit of 30 and returns
        ' False.
        Select Case tempMonth
            Case "1", "3", "5", "7", "8", "10", "12"
                monthOnType = 31
            Case "2"
                monthOnType = dateOfFeb
            Case "4", "6", "9", "11"
                monthOnType = 30
        End Select


        ' A month outside 1 to 12 leaves the limit at 0, so no day passes.
        ' Non-numeric parts make Convert.ToInt16 throw.
        If Convert.ToInt16(tempDate) > monthOnType OrElse Convert.ToInt16(tempDate) < 1 Then
            returnValue = False
        Else
            returnValue = True
        End If

        Return returnValue

    End Function
    'Date compare function
    Public Function dateCompare(ByVal firstTHDate As String, ByVal secondTHDate As String) As Integer
        Dim firstDate As DateTime
        Dim secondDate As DateTime

        ' Each date goes through dateConvert to yyyy-MM-dd and is then parsed under en-US; an
        ' empty input produces an empty string that the conversion cannot parse.
        firstDate = Convert.ToDateTime(dateConvert(firstTHDate), New System.Globalization.CultureInfo("en-US"))
        secondDate = Convert.ToDateTime(dateConvert(secondTHDate), New System.Globalization.CultureInfo("en-US"))

        ' Returns 0 when both dates are equal, 1 when the first is later and -1 otherwise.
        If DateTime.Compare(firstDate, secondDate) = 0 Then
            Return 0
        ElseIf DateTime.Compare(firstDate, secondDate) = 1 Then
            Return 1
        Else
            Return -1
        End If

    End Function

    'Find Grid Item
    Public Function findGridItem(ByVal gridView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal col As String, ByVal searchStr As String) As Integer
        ' Stays -1 when the grid is empty or nothing matches.
        Dim foundLine As Integer = -1
        If gridView.RowCount > 0 Then
            For ctr As Integer = 0 To gridView.RowCount - 1
                ' Matching is exact, case-sensitive text equality on the cell's string form, and
                ' the loop stops at the first hit, so ctr is the lowest matching row handle.
                If gridView.GetRowCellValue(ctr, col).ToString = searchStr Then
                    foundLine = ctr
                    Exit For
                End If
            Next
        End If
        Return foundLine
    End Function

    'Disable All MDI form menu
    Public Sub disableAllMenu()
        ' Disables nine menu items on main; items such as mnuAM04 or mnuClearDB are not touched
        ' here.
        main.mnuAssetMngr.Enabled = False
        main.mnuTypeMng.Enabled = False
        main.mnuGroupMng.Enabled = False
        main.mnuLocMng.Enabled = False
        main.mnuAstUserMng.Enabled = False
        main.mnuSysUserMng.Enabled = False
        main.mnuOptions.Enabled = False
        main.mnuAM02.Enabled = False
        main.mnuAM03.Enabled = False
    End Sub

    'Enable All MDI form menu
    Public Sub enableAllMenu()
        ' Re-enables the same nine items that disableAllMenu turns off.
        main.mnuAssetMngr.Enabled = True
        main.mnuTypeMng.Enabled = True
        main.mnuGroupMng.Enabled = True
        main.mnuLocMng.Enabled = True
        main.mnuAstUserMng.Enabled = True
        main.mnuSysUserMng.Enabled = True
        main.mnuOptions.Enabled = True
        main.mnuAM02.Enabled = True
        main.mnuAM03.Enabled = True
    End Sub

    'Get month name from month number
    Public Function getMonthName(ByVal monthNo As String, ByVal lang As String) As String
        Dim returnMonth As String = String.Empty
        ' Month codes must be two digits, so "1" matches no case; an unmatched code or language
        ' returns an empty string.
        If lang = "ENG" Then
            Select Case monthNo
                Case "01"
                    returnMonth = "JANUARY"
                Case "02"
                    returnMonth = "FEBRUARY"
                Case "03"
                    returnMonth = "MARCH"
                Case "04"
                    returnMonth = "APRIL"
                Case "05"
                    returnMonth = "MAY"
                Case "06"
                    returnMonth = "JUNE"
                Case "07"
                    returnMonth = "JULY"
                Case "08"
                    returnMonth = "AUGUST"
                Case "09"
                    returnMonth = "SEPTEMBER"
                Case "10"
                    returnMonth = "OCTOBER"
                Case "11"
                    returnMonth = "NOVEMBER"
                Case "12"
                    returnMonth = "DECEMBER"


            End Select
        ElseIf lang = "THA" Then
            ' Same two-digit codes as the ENG branch, returning the Thai-script entries.
            Select Case monthNo
                Case "01"
                    returnMonth = "มกราคม"
                Case "02"
                    returnMonth = "กุมภาพันธ์"
                Case "03"
                    returnMonth = "มีนาคม"
                Case "04"
                    returnMonth = "เมษายน"
                Case "05"
                    returnMonth = "พฤษภาคม"
                Case "06"
                    returnMonth = "มิถุนายน"
                Case "07"
                    returnMonth = "กรกฎาคม"
                Case "08"
                    returnMonth = "สิงหาคม"
                Case "09"
                    returnMonth = "กันยายน"
                Case "10"
                    returnMonth = "ตุลาคม"
                Case "11"
                    returnMonth = "พฤศจิกายน"
                Case "12"
                    returnMonth = "ธันวาคม"
            End Select
        End If

        Return returnMonth

    End Function

    Public Sub lockMenu(ByVal userLevel As String)
        ' Level "0" shows all fifteen menu items this method handles.
        If userLevel = "0" Then
            main.mnuAssetMngr.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM02.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM03.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM04.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR001.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR002.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuTypeMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuGroupMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuLocMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAstUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuSysUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuTRANSFER.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM05.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuClearDB.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuSP03.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        ElseIf userLevel = "1" Then
            ' Level "1" hides mnuAM02, mnuAM03, both user-management items, mnuClearDB and
            ' mnuSP03.
            main.mnuAssetMngr.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM02.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuAM03.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuAM04.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR001.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR002.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuTypeMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuGroupMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuLocMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAstUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuSysUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuTRANSFER.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM05.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuClearDB.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuSP03.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        ElseIf userLevel = "2" Then
            ' Level "2" hides everything level "1" hides, plus type, group and location
            ' management. Any other level leaves visibility unchanged.
            main.mnuAssetMngr.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM02.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuAM03.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuAM04.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR001.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAR002.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuTypeMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuGroupMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuLocMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuAstUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuSysUserMng.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuTRANSFER.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuAM05.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            main.mnuClearDB.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            main.mnuSP03.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If
    End Sub
    'get full date of the month by inputing month
    Public Function getFullDate(ByVal monthNo As String, ByVal yearNo As String) As String
        Dim dateOfFeb As String
        Dim returnDate As String = ""

        ' CInt throws on a non-numeric year; a year divisible by four gives February its 29th day.
        If CInt(yearNo) Mod 4 = 0 Then
            dateOfFeb = "29"
        Else
            dateOfFeb = "28"
        End If

        ' Returns the last day of the month as day/month/year, e.g. ("02", "2024") gives
        ' "29/02/2024"; monthNo must be two digits or the result is empty.
        Select Case monthNo
            Case "01"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "02"
                returnDate = dateOfFeb & "/" & monthNo & "/" & yearNo
            Case "03"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "04"
                returnDate = "30/" & monthNo & "/" & yearNo
            Case "05"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "06"
                returnDate = "30/" & monthNo & "/" & yearNo
            Case "07"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "08"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "09"
                returnDate = "30/" & monthNo & "/" & yearNo
            Case "10"
                returnDate = "31/" & monthNo & "/" & yearNo
            Case "11"
                returnDate = "30/" & monthNo & "/" & yearNo
            Case "12"
                returnDate = "31/" & monthNo & "/" & yearNo
        End Select

        Return returnDate
    End Function
    'config loader: To auto detect server just put the ipformat need to auto detect in the config file.
    '               The function will return the lists of the sequence of the config with matched ip.
    Public Function ConfigLoader(ByVal inipath As String) As ArrayList
        Dim dbcount, i, j As Integer
        Dim autoSelect As String
        ' Resolves this machine's own name through DNS to get its address list.
        Dim myHost As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(Environment.MachineName)
        Dim myIP As System.Net.IPAddress() = myHost.AddressList
        ' Only the first IPv4 address in the host entry is compared, or the first address when
        ' there is no IPv4 address.
        Dim myIPv4 As System.Net.IPAddress = Array.Find(myIP, Function(a) a.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork)
        Dim myMCIP As String = If(myIPv4 IsNot Nothing, myIPv4, myIP(0)).ToString
        Dim mathedip As New ArrayList 'Matched IP with the config list
        Dim configip As ArrayList
        ' Collects the 1-based numbers of the DATABASE_nn sections whose IPFORMAT prefix matches
        ' this machine's address.
        Dim myIniFile As New IniFile(inipath)
        configip = New ArrayList

        ' A missing config file shows a message and then ends the whole program through End.
        If myIniFile.IsCFGFileExit = False Then
            MsgBox("Program Config File not Exit.")
            End
        End If
        ' Val turns a non-numeric count into 0, and then no sections are read.
        dbcount = Val(myIniFile.GetString("GENERAL", "DATABASE_COUNT", "5"))
        autoSelect = myIniFile.GetString("GENERAL", "AUTO_SELECT_SERVER", "FALSE")

        ' FALSE in any letter case disables detection and returns an empty list; any other value
        ' continues.
        If autoSelect.ToUpper.CompareTo("FALSE") = 0 Then
            Return mathedip
        End If

        ' Section names are zero-padded to two digits, e.g. DATABASE_01 through DATABASE_05.
        For i = 1 To dbcount 'List config IP
            configip.Add(myIniFile.GetString("DATABASE_" & i.ToString("00"), "IPFORMAT", "192.168.1"))
        Next
        j = 0
        Dim detectip As String
        For i = 0 To configip.Count - 1 'find matching IP
            ' A prefix longer than the address is skipped, since Substring would go past its end.
            If configip(i).ToString.Length <= myMCIP.Length Then
                detectip = myMCIP.Substring(0, configip(i).ToString.Length)
                If String.Compare(configip(i).ToString, detectip) = 0 Then
                    mathedip.Add(i + 1)
                End If
            End If
        Next
        ' An empty list means no configured prefix matched this machine's address.
        If mathedip.Count = 0 Then
            Return mathedip
        Else
            Return mathedip
        End If
    End Function

#End Region

End Class
