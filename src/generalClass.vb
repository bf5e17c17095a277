' Gathers shared helpers for the WinForms front end: filling DataTables and DevExpress lookups
' from SQL Server or MySQL queries, showing message boxes, checking and converting slash-separated
' day/month/year strings, searching a grid, switching the main form's menu items, and picking
' database sections from an INI file. Every data-loading method catches its own exceptions and
' reports them through sendError, so callers get an error dialog instead of an exception. The date
' helpers share one text format: getFullDate produces day/month/year strings, which checkDate
' validates and dateConvert rewrites as year-month-day for dateCompare to parse. The menu methods
' act directly on the main form's bar items, so that form must exist before they are called.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Globalization
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports System.Windows.Forms.DialogResult
Imports System.Net

''' <summary>
''' Holds no state apart from the four dialog captions, so any instance behaves the same as any
''' other.
''' </summary>
Public Class generalClass

    ''' <summary>
    ''' The captions below are the title-bar texts for sendOK, sendFailed, sendYesNo and sendError,
    ''' in that order.
    ''' </summary>
    Private _respondOK As String = "Process complete"
    Private _respondFailed As String = "Process failed"
    Private _respondYesNo As String = "Process confirmation"
    Private _respondError As String = "AM system error"

    '*********************************************************************************************
    '*                                                                                           *
    '*                                  WORK WITH DATA TABLE                                     *
    '*                                                                                           *
    '*********************************************************************************************

    Public Sub addRowForDataTableFor2Col(tableName As DataTable, colName1 As String, colName2 As String, ByVal colValue1 As String, ByVal colValue2 As String)

        ' Both column names must already exist in the table, or the indexer throws and no row is
        ' added. Every column not named here keeps its default value, or DBNull when it has none.
        Dim newrow As DataRow
        newrow = tableName.NewRow()
        newrow(colName1) = colValue1
        newrow(colName2) = colValue2
        tableName.Rows.Add(newrow)

    End Sub
    ''' <summary>
    ''' Removes only the first row whose key column equals the value. Any further duplicates stay,
    ''' and nothing happens when no row matches.
    ''' </summary>
    Public Sub deleteRowFromDataTable(tableName As DataTable, keySearch As String, keyValue As String)

        Dim condition As String
        Dim selectRow As DataRow()

        ' Skips building the filter on an empty table, since there is nothing to remove.
        If (tableName.Rows.Count > 0) Then
            ' Single quotes in the value are doubled so it stays one string literal in the
            ' DataTable filter syntax, so O'Neil becomes 'O''Neil'. keySearch is inserted as it
            ' stands and must be a valid column name.
            condition = keySearch & " = '" & Replace(keyValue, "'", "''") & "'"
            selectRow = tableName.Select(condition, "")
            If (selectRow.Length > 0) Then
                tableName.Rows.Remove(selectRow(0))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs any SELECT text against an open or closed SqlConnection and replaces the contents of
    ''' the caller's table with the result.
    ''' </summary>
    Public Sub fillDataTableForSQL(sqlconnection As SqlConnection, sqlCmdTxt As String, inputDataTable As DataTable)
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand

        Try
            cmd = sqlconnection.CreateCommand()
            cmd.CommandText = sqlCmdTxt
            da = New SqlDataAdapter()
            da.SelectCommand = cmd
            ' Clear runs before Fill, so rows from an earlier load are dropped rather than merged.
            ' If the query fails, the table is left empty and the error is shown.
            inputDataTable.Clear()
            ' DataAdapter.Fill opens a closed connection for the query and closes it again
            ' afterwards. A connection that was already open stays open.
            da.Fill(inputDataTable)
        Catch ex As Exception
            sendError(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Works the same as fillDataTableForSQL, but uses the MySQL provider classes, so both back
    ''' ends give the same clear-then-fill behaviour.
    ''' </summary>
    Public Sub fillDataTableForMySQL(mysqlconnection As MySqlConnection, sqlCmdTxt As String, inputDataTable As DataTable)
        Dim da As MySqlDataAdapter
        Dim cmd As MySqlCommand

        Try
            cmd = mysqlconnection.CreateCommand()
            cmd.CommandText = sqlCmdTxt
            da = New MySqlDataAdapter()
            da.SelectCommand = cmd
            inputDataTable.Clear()
            da.Fill(inputDataTable)
        Catch ex As Exception
            sendError(ex.Message)
        End Try
    End Sub

    '*********************************************************************************************
    '*                                                                                           *
    '*                               USING WITH LOOKUP CONTROL                                   *
    '*                                                                                           *
    '*********************************************************************************************

    Public Sub fillLookupFromSQL(sqlconnection As SqlConnection, sqlCmdTxt As String, fieldName1 As String, fieldName2 As String, displayField As String, valueField As String, inputLookUp As LookUpEdit)

        ' Loads the query result into a new table and binds it to the lookup's drop-down. The
        ' query needs columns whose names match the field, display and value names passed in.
        Dim da As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim dtTemp As DataTable

        Try
            cmd = sqlconnection.CreateCommand()
            cmd.CommandText = sqlCmdTxt
            dtTemp = New DataTable()
            da = New SqlDataAdapter()
            da.SelectCommand = cmd
            da.Fill(dtTemp)
            inputLookUp.Properties.DataSource = dtTemp
            ' Only the first two existing lookup columns are remapped, so the LookUpEdit must
            ' already have at least two columns defined. Otherwise the indexer throws and the
            ' error box appears.
            inputLookUp.Properties.Columns(0).FieldName = fieldName1
            inputLookUp.Properties.Columns(1).FieldName = fieldName2
            inputLookUp.Properties.DisplayMember = displayField
            inputLookUp.Properties.ValueMember = valueField
        Catch ex As Exception
            sendError(ex.Message)
        End Try

        ' These two steps run even after a failure, so the lookup always ends closed and with no
        ' selection.
        inputLookUp.ClosePopup()
        inputLookUp.EditValue = Nothing

    End Sub
    ''' <summary>
    ''' Mirrors fillLookupFromSQL over a MySqlConnection, including the reset of the popup and
    ''' selection after the Try block.
    ''' </summary>
    Public Sub fillLookupFromMySQL(mysqlconnection As MySqlConnection, sqlCmdTxt As String, fieldName1 As String, fieldName2 As String, displayField As String, valueField As String, inputLookUp As LookUpEdit)

        Dim da As MySqlDataAdapter
        Dim cmd As MySqlCommand
        Dim dtTemp As DataTable

        Try
            cmd = mysqlconnection.CreateCommand()
            cmd.CommandText = sqlCmdTxt
            dtTemp = New DataTable()
            da = New MySqlDataAdapter()
            da.SelectCommand = cmd
            da.Fill(dtTemp)
            inputLookUp.Properties.DataSource = dtTemp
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
    ''' <summary>
    ''' Builds a lookup list from rows already in memory. Rows are picked with DataTable.Select
    ''' filter and sort expressions, and an "All" entry is placed first.
    ''' </summary>
    Public Sub fillLookupFromDT(inputDataTable As DataTable, inputLookUp As LookUpEdit, condition As String, sorting As String, fieldName1 As String, fieldName2 As String, displayField As String, valueField As String)

        Dim selectRow As DataRow()
        Dim listRow As DataRow
        Dim listTable As DataTable
        Dim newListRow As DataRow
        Dim cnt As Integer

        Try
            ' An empty condition selects every row, and an empty sort string keeps table order. A
            ' malformed expression throws and goes to sendError.
            selectRow = inputDataTable.Select(condition, sorting)
            ' When nothing matches, the lookup is unbound and does not get the "All" row, so
            ' callers cannot tell an empty list from a failed filter without checking the data
            ' themselves.
            If (selectRow.Length > 0) Then
                listTable = New DataTable()
                listTable.Columns.Add(fieldName1)
                listTable.Columns.Add(fieldName2)
                ' The synthetic first row uses "All" as its key. For example, three matching rows
                ' give a four-row list whose value "All" the caller can treat as no filter.
                listRow = listTable.NewRow()
                listRow(fieldName1) = "All"
                listRow(fieldName2) = "View all"
                listTable.Rows.Add(listRow)
                For cnt = 0 To selectRow.Length - 1
                    newListRow = listTable.NewRow()
                    ' Both values are copied as strings, so the new columns are all text whatever
                    ' the source types were. A DBNull source value becomes an empty string.
                    newListRow(fieldName1) = selectRow(cnt)(fieldName1).ToString()
                    newListRow(fieldName2) = selectRow(cnt)(fieldName2).ToString()
                    listTable.Rows.Add(newListRow)
                Next
                inputLookUp.Properties.DataSource = listTable
                inputLookUp.Properties.Columns(0).FieldName = fieldName1
                inputLookUp.Properties.Columns(1).FieldName = fieldName2
                inputLookUp.Properties.DisplayMember = displayField
                inputLookUp.Properties.ValueMember = valueField
            Else
                inputLookUp.Properties.DataSource = Nothing
            End If
        Catch ex As Exception
            sendError(ex.Message)
        End Try

        inputLookUp.ClosePopup()
        inputLookUp.EditValue = Nothing

    End Sub

    '*********************************************************************************************
    '*                                                                                           *
    '*                                  MESSAGE BOXS OF AM SYSTEM                                *
    '*                                                                                           *
    '*********************************************************************************************

    Public Sub sendOK(msg As String)
        ' Every dialog method is modal and blocks the calling thread until the user closes the
        ' box.
        Dim msgBoxStyle As MessageBoxButtons = MessageBoxButtons.OK
        MessageBox.Show(msg, Me._respondOK, msgBoxStyle, MessageBoxIcon.Information)
    End Sub
    Public Sub sendFailed(msg As String)
        Dim msgBoxStyle As MessageBoxButtons = MessageBoxButtons.OK
        MessageBox.Show(msg, Me._respondFailed, msgBoxStyle, MessageBoxIcon.Stop)
    End Sub
    Public Sub sendError(msg As String)
        Dim msgBoxStyle As MessageBoxButtons = MessageBoxButtons.OK
        ' Uses the same Stop icon as sendFailed; only the caption differs.
        MessageBox.Show(msg, Me._respondError, msgBoxStyle, MessageBoxIcon.Stop)
    End Sub
    Public Function sendYesNo(msg As String) As DialogResult
        Dim msgBoxStyle As MessageBoxButtons = MessageBoxButtons.YesNo
        ' The return value is DialogResult.Yes or DialogResult.No, because those are the only two
        ' buttons offered.
        sendYesNo = MessageBox.Show(msg, Me._respondYesNo, msgBoxStyle, MessageBoxIcon.Question)
    End Function

    '*********************************************************************************************
    '*                                                                                           *
    '*                                  WORK WITH DATE                                           *
    '*                                                                                           *
    '*********************************************************************************************

    Public Function dateConvert(THDate As String) As String

        ' Turns a day/month/year string into year-month-day, padding each part with zeros.
        Dim arrCvtDate As String()
        Dim povDate As String
        Dim povYear As String
        Dim povMonth As String
        Dim povDay As String

        dateConvert = String.Empty

        ' An empty input gives back an empty string rather than throwing.
        If (THDate = "") Then
            dateConvert = ""
        Else
            ' The input needs at least three slash-separated parts, or the indexing below throws.
            ' Any extra parts are ignored.
            arrCvtDate = THDate.Split("/")

            ' Padding only lengthens parts and never cuts them: day "5" becomes "05", year "99"
            ' becomes "0099", and a three-digit day stays three digits.
            povDay = arrCvtDate(0).PadLeft(2, "0")
            povMonth = arrCvtDate(1).PadLeft(2, "0")
            povYear = arrCvtDate(2).PadLeft(4, "0")
            povDate = povYear & "-" & povMonth & "-" & povDay

            dateConvert = povDate
        End If

    End Function
    ''' <summary>
    ''' Checks only that the day fits the month. The year is used just to choose February's length.
    ''' </summary>
    Public Function checkDate(THDate As String) As Boolean
        Dim arrCvtDate As String()
        Dim intDay As Integer
        Dim strYear As String
        Dim strMonth As String
        Dim strDatePart As String

        checkDate = False

        arrCvtDate = THDate.Split("/")

        strDatePart = arrCvtDate(0)
        ' Converting through Int16 removes leading zeros, so month "02" becomes "2" and matches
        ' the Case labels below. Non-numeric text throws a FormatException, which is not caught
        ' here.
        strMonth = Convert.ToInt16(arrCvtDate(1)).ToString
        strYear = arrCvtDate(2)

        Dim feb As Integer
        ' Every year divisible by 4 gets a 29-day February, so "29/02/y" passes whenever y Mod 4
        ' is 0.
        If ((Convert.ToInt16(strYear) Mod 4) = 0) Then
            feb = 29
        Else
            feb = 28
        End If

        ' A month outside 1 to 12 leaves intDay at 0, so no day passes.
        Select Case strMonth
            Case "1", "3", "5", "7", "8", "10", "12"
                intDay = 31
            Case "2"
                intDay = feb
            Case "4", "6", "9", "11"
                intDay = 30
        End Select

        ' A day below 1 or above the month's length fails. For example, "31/04/y" fails because
        ' April gives intDay = 30.
        If (Convert.ToInt16(strDatePart) > intDay) OrElse Convert.ToInt16(strDatePart) < 1 Then
            checkDate = False
        Else
            checkDate = True
        End If


    End Function
    ''' <summary>
    ''' Returns 1 when the first day/month/year date is later, -1 when it is earlier and 0 when the
    ''' dates are equal.
    ''' </summary>
    Public Function dateCompare(firstTHDate As String, secondTHDate As String) As Integer
        Dim firstDate As Date
        Dim secondDate As Date

        ' Both strings go through dateConvert, so they reach the parser in year-month-day order.
        ' Parsing uses a fixed en-US culture, so the result does not depend on the machine's
        ' regional settings.
        firstDate = Convert.ToDateTime(dateConvert(firstTHDate), New CultureInfo("en-US"))
        secondDate = Convert.ToDateTime(dateConvert(secondTHDate), New CultureInfo("en-US"))

        ' Date.Equals compares the full tick value; since both values come from date-only text,
        ' the times are midnight and only the day matters.
        If (firstDate.Equals(secondDate)) Then
            dateCompare = 0
        Else
            If (firstDate > secondDate) Then
                dateCompare = 1
            Else
                dateCompare = -1
            End If
        End If

    End Function

    '*********************************************************************************************
    '*                                                                                           *
    '*                              WORK WITH DX GRID                                            *
    '*                                                                                           *
    '*********************************************************************************************

    Public Function findGridItem(ByVal gridView As GridView, ByVal col As String, ByVal searchStr As String) As Integer
        ' Returns -1 when no row matches, so callers must check for that before using the value as
        ' a row handle.
        Dim result As Integer = -1
        Dim cnt As Integer

        If (gridView.RowCount > 0) Then
            ' Row handles 0 to RowCount-1 follow the view's current sorting and filtering, so the
            ' returned index is a view position, not a position in the data source.
            For cnt = 0 To gridView.RowCount - 1
                ' The cell value is compared as text with exact, case-sensitive equality. The
                ' first matching row wins and the loop stops.
                If (gridView.GetRowCellValue(cnt, col).ToString() = searchStr) Then
                    result = cnt
                    Exit For
                End If
            Next
        End If

        Return result

    End Function

    '*********************************************************************************************
    '*                                                                                           *
    '*                              WORK WITH MAIN MENU                                          *
    '*                                                                                           *
    '*********************************************************************************************

    Public Sub disableAllMenu()

        ' Only these nine items are toggled; other menu items such as mnuAM04, mnuAR001, mnuAR002,
        ' mnuTRANSFER, mnuAM05, mnuClearDB and mnuSP03 keep their current Enabled state.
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
    Public Sub enableAllMenu()

        ' enableAllMenu restores exactly the nine items that disableAllMenu turns off, so the two
        ' calls pair up.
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
    ''' <summary>
    ''' Sets which menu items are shown for user levels "0", "1" and "2". Level "0" shows all
    ''' fifteen items listed, and each higher level hides more of them.
    ''' </summary>
    Public Sub lockMenu(userLevel As String)

        ' Any other level value, including an empty string, matches none of the branches and
        ' leaves every visibility as it was.
        If (userLevel = "0") Then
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
        ElseIf (userLevel = "1") Then
            ' Level "1" hides mnuAM02, mnuAM03, mnuAstUserMng, mnuSysUserMng, mnuClearDB and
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
        ElseIf (userLevel = "2") Then
            ' Level "2" hides everything level "1" hides, plus the type, group and location items.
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

    '*********************************************************************************************
    '*                                                                                           *
    '*                              WORK WITH GLOBAL FUNCTIONS                                   *
    '*                                                                                           *
    '*********************************************************************************************

    Public Function getMonthName(monthNo As String, lang As String) As String

        ' An unknown language code or a month that is not two digits leaves the result empty; "1"
        ' returns nothing, while "01" works.
        Dim result As String = String.Empty

        If (lang = "ENG") Then
            Select Case monthNo
                Case "01"
                    result = "JANUARY"
                Case "02"
                    result = "FEBRUARY"
                Case "03"
                    result = "MARCH"
                Case "04"
                    result = "APRIL"
                Case "05"
                    result = "MAY"
                Case "06"
                    result = "JUNE"
                Case "07"
                    result = "JULY"
                Case "08"
                    result = "AUGUST"
                Case "09"
                    result = "SEPTEMBER"
                Case "10"
                    result = "OCTOBER"
                Case "11"
                    result = "NOVEMBER"
                Case "12"
                    result = "DECEMBER"
            End Select
        ElseIf (lang = "THA") Then
            Select Case monthNo
                Case "01"
                    result = "มกราคม"
                Case "02"
                    result = "กุมภาพันธ์"
                Case "03"
                    result = "มีนาคม"
                Case "04"
                    result = "เมษายน"
                Case "05"
                    result = "พฤษภาคม"
                Case "06"
                    result = "มิถุนายน"
                Case "07"
                    result = "กรกฎาคม"
                Case "08"
                    result = "สิงหาคม"
                Case "09"
                    result = "กันยายน"
                Case "10"
                    result = "ตุลาคม"
                Case "11"
                    result = "พฤศจิกายน"
                Case "12"
                    result = "ธันวาคม"
            End Select
        End If

        Return result

    End Function
    ''' <summary>
    ''' Builds the last day of a month as day/month/year text in the same format that checkDate and
    ''' dateConvert read. For example, monthNo "04" with yearNo "2000" gives "30/04/2000".
    ''' </summary>
    Public Function getFullDate(monthNo As String, yearNo As String) As String
        Dim result As String = ""
        Dim tmpFeb As String
        ' CInt throws on non-numeric year text. The leap-year choice follows the same
        ' divisible-by-4 rule as checkDate.
        If ((CInt(yearNo) Mod 4) = 0) Then
            tmpFeb = "29"
        Else
            tmpFeb = "28"
        End If

        ' monthNo must be two digits. Any other value, such as "4", matches no case and returns an
        ' empty string.
        Select Case monthNo
            Case "01"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "02"
                result = tmpFeb & "/" & monthNo & "/" & yearNo
            Case "03"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "04"
                result = "30" & "/" & monthNo & "/" & yearNo
            Case "05"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "06"
                result = "30" & "/" & monthNo & "/" & yearNo
            Case "07"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "08"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "09"
                result = "30" & "/" & monthNo & "/" & yearNo
            Case "10"
                result = "31" & "/" & monthNo & "/" & yearNo
            Case "11"
                result = "30" & "/" & monthNo & "/" & yearNo
            Case "12"
                result = "31" & "/" & monthNo & "/" & yearNo
        End Select

        Return result

    End Function

    '*********************************************************************************************
    '*                                                                                           *
    '*                              WORK WITH MULTI DATABASE                                     *
    '*                                                                                           *
    '*********************************************************************************************

    Public Function ConfigLoader(inipath As String) As ArrayList

        ' Finds which numbered database sections in the INI file have an address prefix matching
        ' this machine's address. It returns their 1-based numbers, or an empty list when
        ' automatic selection is off or nothing matches.
        Dim ipconfig As ArrayList
        Dim ipaddress As ArrayList
        Dim ipconfigcount, cnt As Integer
        Dim ipchk As Boolean
        Dim i As Integer
        Dim hoststr As String
        Dim hostip As IPHostEntry
        Dim addr() As IPAddress
        Dim ipformat As String

        ' Only the first IPv4 address the resolver lists for this machine is compared, or the first
        ' address when there is no IPv4 address.
        hostip = Dns.GetHostEntry(Environment.MachineName)
        addr = hostip.AddressList
        Dim addrIPv4 As IPAddress = Array.Find(addr, Function(a) a.AddressFamily = Sockets.AddressFamily.InterNetwork)
        ' If the host has no addresses at all, addr(0) throws before the config file is read.
        hoststr = If(addrIPv4 IsNot Nothing, addrIPv4, addr(0)).ToString

        ipaddress = New ArrayList()
        Dim conffile As New IniFile(inipath)
        ipconfig = New ArrayList()

        ' A missing config file shows a message box, and End then stops the whole application
        ' immediately, without returning to the caller.
        ipchk = conffile.IsCFGFileExit
        If ipchk = False Then
            MsgBox("Program Config File not Exit.")
            End
        End If
        ' Val reads leading digits and gives 0 for non-numeric text, so a bad DATABASE_COUNT makes
        ' the section loop run zero times. A missing key defaults to 5 sections.
        ipconfigcount = CInt(Val(conffile.GetString("GENERAL", "DATABASE_COUNT", "5")))
        Dim autoselect As String = conffile.GetString("GENERAL", "AUTO_SELECT_SERVER", "FALSE")
        ' Only a value equal to "FALSE" in any letter case turns auto-selection off. Any other
        ' text, even an empty value, goes on to the address matching.
        If (autoselect.ToUpper.CompareTo("FALSE") = 0) Then
            Return ipaddress
        End If
        For cnt = 1 To ipconfigcount
            ' Section names use two-digit numbers, so cnt = 3 reads section DATABASE_03. A section
            ' with no IPFORMAT key gets the built-in default prefix.
            ipconfig.Add(conffile.GetString("DATABASE_" & cnt.ToString("00"), "IPFORMAT", "192.168.1"))
        Next
        i = 0
        For cnt = 0 To ipconfig.Count - 1
            ' A prefix longer than the host address string is skipped, because Substring would
            ' otherwise throw.
            If hoststr.Length >= ipconfig(cnt).ToString.Length Then
                ' The comparison is a plain text prefix test on the first n characters, where n is
                ' the configured prefix length. A prefix without a trailing dot can therefore
                ' match a longer octet as well.
                ipformat = hoststr.Substring(0, ipconfig(cnt).ToString.Length)
                If String.Compare(ipconfig(cnt).ToString, ipformat) = 0 Then
                    ' Stores cnt + 1 so the list holds section numbers, not array positions. For
                    ' example, if the second and third sections match, the list is {2, 3}, and
                    ' more than one section can be returned.
                    ipaddress.Add(cnt + 1)
                End If
            End If
        Next
        ' Both exits return the same list, so an empty result and a matching one reach the caller
        ' in the same way.
        If ipaddress.Count = 0 Then
            Return ipaddress
        End If

        Return ipaddress

    End Function

End Class
