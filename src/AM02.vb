' Runs monthly asset depreciation, and undoes the latest run, from a form that works against
' either SQL Server or MySQL, chosen by My.Settings.selectedServer. On load, initialData reads the
' newest flagged row of ASSET_DEPRE_MONTH_YEAR_HISTORY into _month_no and _year_no.
' loadTotalRecord then derives the following month, may ask for a starting month on a first run,
' and fills DataTable1 with the assets due. btnProcess depreciates those assets and records the
' new period, with one stored-procedure call per row on SQL Server or a single call on MySQL,
' while btnRollback reverses the current period's assets and deletes its history row. The period
' fields, firstTimeFlag and DataTable1 are shared form state, so loadTotalRecord must run after
' initialData and before either button.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports ASSET_MANAGER.generalClass
Imports ASSET_MANAGER.dbClass

Public Class AM02

    Private g As generalClass = New generalClass()
    Private d As dbClass = New dbClass()
    ''' <summary>
    ''' Holds the English month name of the last processed period for display, or "-" when none
    ''' exists.
    ''' </summary>
    Private _month As String
    ''' <summary>
    ''' Two-digit month text of the last processed period, or an empty string when none exists.
    ''' loadTotalRecord may overwrite it with the first period to process (or "0" on MySQL), and the
    ''' MySQL branch of btnProcess advances it to the period it posts.
    ''' </summary>
    Private _month_no As String
    ''' <summary>
    ''' Four-digit year text shown beside _month, or "-" when no period exists.
    ''' </summary>
    Private _year As String
    ''' <summary>
    ''' Year text paired with _month_no and changed at the same points; empty means no processed
    ''' period.
    ''' </summary>
    Private _year_no As String
    ''' <summary>
    ''' Set True only on the SQL Server path of loadTotalRecord when the first-run choice is taken;
    ''' btnProcess then records _month_no itself as the processed period instead of the month after
    ''' it.
    ''' </summary>
    Private firstTimeFlag As Boolean
    ''' <summary>
    ''' Methods open this connection for their own work and close it afterwards rather than keeping
    ''' it open; only the connection matching selectedServer receives a connection string in
    ''' AM02_Load.
    ''' </summary>
    Private sqlconn As SqlConnection = New SqlConnection
    Private mysqlconn As MySql.Data.MySqlClient.MySqlConnection = New MySql.Data.MySqlClient.MySqlConnection
    ''' <summary>
    ''' Newest period posted with PROCESS_FLAG '*'; both queries return the same row, written once
    ''' in each dialect (TOP 1 versus LIMIT 1).
    ''' </summary>
    Private monthYearSql As String = "SELECT TOP 1 DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC"
    Private monthYearmySql As String = "SELECT DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 "

    ''' <summary>
    ''' Both buttons call Me.Close after a successful run, so this also runs after each completed
    ''' process or rollback and hands control back to the main menu.
    ''' </summary>
    Private Sub AM02_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAM02.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' The question asked when no period was processed yet: start from the earliest buy month
    ''' and year (Yes), or from the current month (No).
    ''' </summary>
    Private Function firstRunMessage(ByVal tempMonthNoMin As String, ByVal tempYearNoMin As String) As String
        Dim tempMessage As String
        tempMessage = "ไม่พบการประมวลผลใดๆก่อนหน้านี้ ระบบจึงจะทำการเริ่มต้นประมวลผลจาก" & vbNewLine
        ' When ASSET_ITEM has no rows the caller passes empty strings, so the month and year in
        ' the text come out blank.
        tempMessage &= "เดือนและปีที่ซื้อของทรัพย์สิน ที่น้อยที่สุดในฐานข้อมูล ซึ่งก็คือเดือน " & tempMonthNoMin & " และปี " & tempYearNoMin & vbNewLine
        tempMessage &= "โดยระบบจะนำเอาทรัพย์สินที่ซื้อในเดือนและปีนี้มาเริ่มต้นคำนวณเป็นงวดแรก" & vbNewLine
        tempMessage &= "และการประมวลผลครั้งถัดไปก็จะเพิ่มขึ้นไปครั้งละ 1 เดือน" & vbNewLine & vbNewLine
        tempMessage &= "หากยอมรับการประมวลผลดังกล่าว กด Yes" & vbNewLine
        tempMessage &= "หากต้องการเริ่มงวดแรกจากเดือนและปีปัจจุบัน กด No"
        Return tempMessage
    End Function

    'To Select Number of record to be processed
    Private Sub loadTotalRecord()
        ' Reset on every load so a reload after a cancelled or failed rollback does not keep an
        ' earlier first-run choice; only the SQL Server path can set it True again.
        firstTimeFlag = False
        Dim nextMonthNum As Integer = 0
        Dim nextYearNum As Integer = 0
        Dim monthInt As Integer = 0
        Dim yearInt As Integer = 0

        'Calculate month and year
        If _month_no.Trim.Equals("") Then
            monthInt = 0
        Else
            ' Implicit string-to-Integer conversion, so "03" becomes 3.
            monthInt = _month_no.Trim
        End If

        If _year_no.Trim.Equals("") Then
            yearInt = 0
        Else
            yearInt = _year_no.Trim
        End If

        ' The period after the last processed one, used to match assets that start depreciating:
        ' 12/2023 gives 1/2024 and 05/2023 gives 6/2023. With no period (0/0) it gives 1/0, which
        ' the first-run branches below replace.
        If monthInt = 12 Then
            nextMonthNum = 1
            nextYearNum = yearInt + 1
        Else
            nextMonthNum = monthInt + 1
            nextYearNum = yearInt
        End If

        If My.Settings.selectedServer <> "SQL Server" Then
            ' The MySQL branch ends at Exit Sub, so everything after it runs only for SQL Server.
            mysqlconn.Open()
            Try
                ' First run when no period was processed yet. btnProcess (MySQL) posts the month
                ' after _month_no/_year_no, or the current month for "0"/"0": so Yes keeps the month
                ' before the earliest buy month (e.g. 3/2023 gives "02"/"2023").
                If _month_no.Trim.Equals("") Then
                    Dim tempMonthNoMin As String = ""
                    Dim tempYearNoMin As String = ""
                    Dim monYear As MySqlCommand = mysqlconn.CreateCommand
                    ' Earliest purchase month and year across all assets, offered as the first
                    ' period.
                    monYear.CommandText = "SELECT MONTH(BUY_DATE) NEW_MONTH, YEAR(BUY_DATE) NEW_YEAR FROM ASSET_ITEM ORDER BY BUY_DATE ASC LIMIT 1"
                    Dim monYearRs As MySqlDataReader = monYear.ExecuteReader()
                    If monYearRs.Read Then
                        tempMonthNoMin = monYearRs.Item("NEW_MONTH").ToString
                        tempYearNoMin = monYearRs.Item("NEW_YEAR").ToString
                    End If
                    monYearRs.Close()
                    If g.sendYesNo(firstRunMessage(tempMonthNoMin, tempYearNoMin)) = Windows.Forms.DialogResult.Yes Then
                        nextMonthNum = CInt(tempMonthNoMin)
                        nextYearNum = CInt(tempYearNoMin)
                        ' nextMonthNum keeps the earliest month for the count below, while
                        ' _month_no/_year_no move one month back; a January start such as 1/2023
                        ' gives "12"/"2022".
                        Dim before As Date = New Date(nextYearNum, nextMonthNum, 1).AddMonths(-1)
                        _month_no = before.Month.ToString.PadLeft(2, "0")
                        _year_no = before.Year.ToString.PadLeft(4, "0")
                    Else
                        _month_no = "0"
                        _year_no = "0"
                        ' The count then looks for assets starting in the current month.
                        nextMonthNum = Date.Now.Month
                        nextYearNum = Date.Now.Year
                    End If
                End If

                ' The assets DEPRECIATION_PROCESS picks (db/depreciation.sql), for the count shown.
                Dim mycmd As MySqlCommand = mysqlconn.CreateCommand
                ' Due assets are those never depreciated whose install date, or buy date when no
                ' install date is set, falls in the next period, plus those whose DEPRE_DATE lies
                ' in the current processed period. ASSET_TYPE '1' is excluded and only STATUS '0'
                ' counts.
                mycmd.CommandText = " SELECT I.ASSET_CODE " & _
                    " FROM ASSET_ITEM I " & _
                    " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE " & _
                    " WHERE ( " & _
                    "   ( AD.DEPRE_DATE IS NULL " & _
                    "     AND MONTH(COALESCE(I.INSTALL_DATE, I.BUY_DATE)) = ?P_BEGIN_MONTH " & _
                    "     AND YEAR(COALESCE(I.INSTALL_DATE, I.BUY_DATE)) = ?P_BEGIN_YEAR ) " & _
                    "   OR " & _
                    "   ( AD.DEPRE_DATE IS NOT NULL " & _
                    "     AND MONTH(AD.DEPRE_DATE) = ?P_MONTH " & _
                    "     AND YEAR(AD.DEPRE_DATE) = ?P_YEAR ) " & _
                    " ) " & _
                    " AND I.ASSET_TYPE <> '1' " & _
                    " AND I.STATUS = '0' "
                ' monthInt and yearInt were computed before the first-run branch, so on a first
                ' run they are still 0 and only the begin-period half of the filter can match.
                mycmd.Parameters.AddWithValue("?P_MONTH", monthInt)
                mycmd.Parameters.AddWithValue("?P_YEAR", yearInt)
                mycmd.Parameters.AddWithValue("?P_BEGIN_MONTH", nextMonthNum)
                mycmd.Parameters.AddWithValue("?P_BEGIN_YEAR", nextYearNum)
                Dim myAdapter As New MySqlDataAdapter(mycmd)
                ' Cleared first so the Fill does not add to rows left from an earlier query, since
                ' loadTotalRecord can run again after a rollback attempt.
                DataTable1.Clear()
                myAdapter.Fill(DataTable1)
                ' The MySQL path stops after showing the count; its processing does not walk
                ' DataTable1 or step the progress bar.
                lblStatus.Text = "มีรายการที่พร้อมประมวลผลทั้งหมด " & DataTable1.Rows.Count.ToString() & " รายการ"
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
            mysqlconn.Close()
            Exit Sub
        End If

        Dim cmd As SqlCommand
        Dim dr As SqlDataReader
        Dim sqlAdepter As SqlDataAdapter
        Dim no_process_flag As Boolean = False

        sqlconn.Open()
        Try
            cmd = sqlconn.CreateCommand
            ' Same filter as the list query further down, run first only to probe whether any due
            ' asset exists.
            cmd.commandText = " SELECT I.ASSET_CODE " & _
                    " FROM ASSET_ITEM I  " & _
                    " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
                    " WHERE ( " & _
                    " ( " & _
                        " 	AD.DEPRE_DATE IS NULL " & _
                        " 	AND " & _
                        " 	(CASE WHEN I.INSTALL_DATE IS NULL THEN MONTH(I.BUY_DATE) ELSE MONTH(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_MONTH) " & _
                        " 	AND " & _
                        " 	(CASE WHEN I.INSTALL_DATE IS NULL THEN YEAR(I.BUY_DATE) ELSE YEAR(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_YEAR) " & _
                        " ) " & _
                        " OR " & _
                        " ( " & _
                        " 	AD.DEPRE_DATE IS NOT NULL " & _
                        " 	AND " & _
                        " 	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH) " & _
                        " 	AND " & _
                        " 	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	 " & _
                        " ) " & _
                    " ) " & _
                    " AND I.ASSET_TYPE <> '1' " & _
                    " AND I.STATUS = '0' "

            cmd.Parameters.AddWithValue("@P_MONTH", monthInt)
            cmd.Parameters.AddWithValue("@P_YEAR", yearInt)
            cmd.Parameters.AddWithValue("@P_BEGIN_MONTH", nextMonthNum)
            cmd.Parameters.AddWithValue("@P_BEGIN_YEAR", nextYearNum)
            dr = cmd.ExecuteReader()
            ' no_process_flag is True when a first row exists and its value is not "0", or when no
            ' row exists but a period has already been processed. Otherwise the first-time path runs.
            If dr.Read Then
                'check 0 record
                If dr.Item(0).ToString = "0" Then
                    no_process_flag = False
                Else 'all have been processed
                    no_process_flag = True
                End If
            Else
                ' This text is replaced by the count at the end of the method whenever the second
                ' query succeeds.
                lblStatus.Text = "ไม่พบรายการที่พร้อมประมวลผล"
                no_process_flag = (monthInt <> 0)
            End If
            dr.Close()

            'Check whether data has been process or not.
            If no_process_flag = False Then 'Never been processed
                ' Combined with the choice below, this makes btnProcess post the chosen start
                ' month itself rather than the month after it.
                firstTimeFlag = True
                'If never been process, just do first time.
                Dim tempMessage As String = ""
                Dim tempMonthNoMin As String = ""
                Dim tempYearNoMin As String = ""
                Dim monYear As SqlCommand = sqlconn.CreateCommand
                ' Converting BUY_DATE with style 120 gives yyyy-mm-dd text, which sorts in the
                ' same order as the dates.
                monYear.CommandText = "SELECT TOP 1 MONTH(BUY_DATE) [NEW_MONTH], YEAR(BUY_DATE) [NEW_YEAR] FROM ASSET_ITEM ORDER BY CONVERT(VARCHAR(10), BUY_DATE, 120) ASC"
                Dim monYearRs As SqlDataReader = monYear.ExecuteReader()
                If monYearRs.Read Then
                    tempMonthNoMin = monYearRs.Item("NEW_MONTH").ToString
                    tempYearNoMin = monYearRs.Item("NEW_YEAR").ToString
                End If
                monYearRs.Close()
                tempMessage = ""
                tempMessage = firstRunMessage(tempMonthNoMin, tempYearNoMin)
                If g.sendYesNo(tempMessage) = Windows.Forms.DialogResult.Yes Then
                    ' Unlike the MySQL path, the chosen month is kept as is (unpadded, e.g. "3")
                    ' because firstTimeFlag makes btnProcess record this month rather than the
                    ' next.
                    _month_no = tempMonthNoMin
                    _year_no = tempYearNoMin
                    nextMonthNum = CInt(tempMonthNoMin)
                    nextYearNum = CInt(tempYearNoMin)
                Else
                    ' No: start from the current month, padded like the values initialData reads.
                    _month_no = Date.Now.Month.ToString.PadLeft(2, "0")
                    _year_no = Date.Now.Year.ToString.PadLeft(4, "0")
                    nextMonthNum = CInt(_month_no)
                    nextYearNum = CInt(_year_no)
                End If
            Else
                firstTimeFlag = False

            End If

            ' Rerun with the begin period possibly changed by the first-run choice; this result is
            ' the list btnProcess walks.
            cmd = sqlconn.CreateCommand
            cmd.commandText = " SELECT I.ASSET_CODE " & _
                " FROM ASSET_ITEM I  " & _
                " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
                " WHERE ( " & _
                " ( " & _
                    " 	AD.DEPRE_DATE IS NULL " & _
                    " 	AND " & _
                    " 	(CASE WHEN I.INSTALL_DATE IS NULL THEN MONTH(I.BUY_DATE) ELSE MONTH(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_MONTH) " & _
                    " 	AND " & _
                    " 	(CASE WHEN I.INSTALL_DATE IS NULL THEN YEAR(I.BUY_DATE) ELSE YEAR(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_YEAR) " & _
                    " ) " & _
                    " OR " & _
                    " ( " & _
                    " 	AD.DEPRE_DATE IS NOT NULL " & _
                    " 	AND " & _
                    " 	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH) " & _
                    " 	AND " & _
                    " 	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	 " & _
                    " ) " & _
                " ) " & _
                " AND I.ASSET_TYPE <> '1' " & _
                " AND I.STATUS = '0' "

            cmd.Parameters.AddWithValue("@P_MONTH", monthInt)
            cmd.Parameters.AddWithValue("@P_YEAR", yearInt)
            cmd.Parameters.AddWithValue("@P_BEGIN_MONTH", nextMonthNum)
            cmd.Parameters.AddWithValue("@P_BEGIN_YEAR", nextYearNum)
            sqlAdepter = New SqlDataAdapter
            sqlAdepter.SelectCommand = cmd
            DataTable1.Clear()
            sqlAdepter.Fill(DataTable1)
            lblStatus.Text = "มีรายการที่พร้อมประมวลผลทั้งหมด " & DataTable1.Rows.Count.ToString() & " รายการ"

            'Process Bar'
            ProgressBarControl1.Properties.Step = 1
            ' One step per row, so PerformStep in btnProcess or btnRollback reaches the maximum
            ' after the last asset.
            ProgressBarControl1.Properties.PercentView = False
            ProgressBarControl1.Properties.Maximum = DataTable1.Rows.Count()
            ProgressBarControl1.Properties.Minimum = 0

        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        sqlconn.Close()

    End Sub

    ''' <summary>
    ''' Order matters: the connection string must be set before initialData opens the connection,
    ''' and initialData must fill _month_no/_year_no before loadTotalRecord reads them.
    ''' </summary>
    Private Sub AM02_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
        Call initialData()

        'Set Icon
        Me.Icon = main.Icon
        Call loadTotalRecord()

    End Sub

    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim nline As Integer
        Dim isSuccess As Boolean = False
        Dim expire_code As String = String.Empty
        Dim curr_code As String = String.Empty
        ' SQL Server processes DataTable1 one asset at a time; the Else branch hands the whole run
        ' to a single MySQL procedure.
        If My.Settings.selectedServer = "SQL Server" Then
            Me.Cursor = Cursors.WaitCursor

            nline = 0
            Dim msg As String = ""

            Dim next_month As String
            Dim next_year As String

            'Loop insert record

            sqlconn.Open()
            ' One transaction covers every per-asset call and the history insert, so any failure
            ' undoes all of them and the recorded period stays where it was.
            Dim sqltrans As SqlTransaction = sqlconn.BeginTransaction

            Try
                For Each row As System.Data.DataRow In DataTable1.Rows()
                    Dim cmd As SqlCommand = sqlconn.CreateCommand
                    'Call Insert Stored Procedure
                    cmd.commandText = "[SPECIAL_DEPRE_PROCESS]"
                    cmd.CommandType = CommandType.StoredProcedure
                    ' Each per-asset call may run up to 500 seconds before the client gives up,
                    ' instead of the default 30.
                    cmd.CommandTimeout = 500
                    cmd.transaction = sqltrans
                    cmd.Parameters.AddWithValue("@P_ASSET_CODE", row("ASSET_CODE").ToString.Trim)
                    cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    cmd.Parameters.Add("@P_OUTPUT_MSG", SqlDbType.VarChar, 1024)
                    cmd.Parameters("@P_OUTPUT_MSG").Direction = ParameterDirection.Output
                    cmd.ExecuteNonQuery()

                    'DevExpress ProcessBar
                    ProgressBarControl1.PerformStep()
                    ' Update repaints at once, because the loop runs on the UI thread and the
                    ' window would otherwise not redraw until the handler returns.
                    ProgressBarControl1.Update()

                    nline += 1


                    lblStatus.Text = "ประมวลผลแล้ว " & nline & " รายการจาก " & ProgressBarControl1.Properties.Maximum & " รายการ"
                    lblStatus.Update()
                Next

                ' The period to record is the start month itself on a first run, otherwise the
                ' month after _month_no: "12"/"2023" gives "1"/"2024" and "05"/"2023" gives
                ' "6"/"2023". CInt drops the leading zero, so history stores unpadded month text.
                If firstTimeFlag Then
                    next_month = CInt(_month_no).ToString
                    next_year = CInt(_year_no).ToString
                Else
                    next_month = (CInt(_month_no) + 1).ToString
                    next_year = _year_no
                    If next_month = "13" Then
                        next_month = "1"
                        next_year = (CInt(_year_no) + 1).ToString
                    End If
                End If
                Dim cmd_insert As SqlCommand = sqlconn.CreateCommand
                cmd_insert.transaction = sqltrans

                ' The '*' flag and GETDATE() make this row the one that initialData's newest-first
                ' query returns next time. The row is written even when DataTable1 had no rows, so
                ' the period still advances.
                cmd_insert.CommandText = "INSERT INTO [ASSET_DEPRE_MONTH_YEAR_HISTORY]" & _
                                         "([DEPRE_MONTH], [DEPRE_YEAR], [PROCESS_FLAG], [USER_ID], [PROCESS_DATE]) " & _
                                         "VALUES(@P_MONTH, @P_YEAR, '*', @P_USER_ID, GETDATE())"

                'Put data to insert
                cmd_insert.Parameters.AddWithValue("@P_MONTH", next_month)
                cmd_insert.Parameters.AddWithValue("@P_YEAR", next_year)
                cmd_insert.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                'Perform insert to database
                cmd_insert.ExecuteNonQuery()

                sqltrans.Commit()
                isSuccess = True
            Catch ex As Exception
                sqltrans.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
            Me.Cursor = Cursors.Default
            If isSuccess Then
                g.sendOK("ประมวลผลค่าเสื่อมเดือน " & next_month & " ปี " & next_year & " เสร็จสิ้น")

                Me.Close()
            End If

        Else
            Dim mnp_month As String = ""
            Dim mnp_year As String = ""
            Dim pdate As String = ""
            ' The "0"/"0" marker left by loadTotalRecord's No choice: the current month is passed
            ' to the procedure as both the previous and the next period.
            If _month_no = "0" And _year_no = "0" Then
                Dim d As Date = Date.Now
                mnp_month = Date.Now.Month.ToString.PadLeft(2, "0")
                mnp_year = Date.Now.Year.ToString.PadLeft(4, "0")
                _month_no = Date.Now.Month.ToString.PadLeft(2, "0")
                _year_no = Date.Now.Year.ToString.PadLeft(4, "0")
            Else
                ' getNextMonthYear returns "MM,YYYY", so "12","2023" gives "01" and "2024".
                ' mnp_month/mnp_year then step back to the period just before, the one last
                ' processed: "01"/"2024" gives "12"/"2023".
                Dim nextMonthYear() As String = getNextMonthYear(_month_no, _year_no).Split(",")
                _month_no = nextMonthYear(0)
                _year_no = nextMonthYear(1)
                If _month_no = "01" Then
                    mnp_month = "12"
                    mnp_year = (CInt(_year_no) - 1).ToString.PadLeft(4, "0")
                Else
                    mnp_month = (CInt(_month_no) - 1).ToString.PadLeft(2, "0")
                    mnp_year = _year_no
                End If
            End If

            mysqlconn.Open()
            ' The single procedure call runs inside this transaction, so a failure rolls back
            ' everything it wrote.
            Dim mysqltrans As MySqlTransaction = mysqlconn.BeginTransaction
            Try
                Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                cmd.transaction = mysqltrans
                cmd.CommandType = CommandType.StoredProcedure
                ' One call covers all assets for the period; it receives both the previous period
                ' (P_MONTH/P_YEAR) and the one being posted (P_NEXT_MONTH/P_NEXT_YEAR).
                cmd.CommandText = "DEPRECIATION_PROCESS"
                cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                cmd.Parameters.AddWithValue("?P_MONTH", mnp_month)
                cmd.Parameters.AddWithValue("?P_YEAR", mnp_year)
                cmd.Parameters.AddWithValue("?P_NEXT_MONTH", _month_no)
                cmd.Parameters.AddWithValue("?P_NEXT_YEAR", _year_no)
                ' Output parameters must be declared with their Direction set before
                ' ExecuteNonQuery so the provider fills their Value.
                cmd.Parameters.Add("?O_TOTAL_RECORD", MySqlDbType.Int16, 256)
                cmd.Parameters("?O_TOTAL_RECORD").Direction = ParameterDirection.Output
                cmd.Parameters.Add("?O_TOTAL_EXPIRE", MySqlDbType.Int16, 256)
                cmd.Parameters("?O_TOTAL_EXPIRE").Direction = ParameterDirection.Output
                cmd.Parameters.Add("?O_MONTH", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_MONTH").Direction = ParameterDirection.Output
                cmd.Parameters.Add("?O_YEAR", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_YEAR").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                Dim drcRecord As Integer = CInt(cmd.Parameters("?O_TOTAL_RECORD").Value)
                Dim drcExpire As Integer = CInt(cmd.Parameters("?O_TOTAL_EXPIRE").Value)
                Dim drcMonth As String = CStr(cmd.Parameters("?O_MONTH").Value)
                Dim drcYear As String = CStr(cmd.Parameters("?O_YEAR").Value)

                mysqltrans.Commit()
                isSuccess = True
            Catch ex As Exception

                mysqltrans.Rollback()
                isSuccess = False
                g.sendError("พบข้อผิดพลาดระหว่างการประมวลผลค่าเสื่อมราคา ข้อความระบบคือ" & vbNewLine & ex.Message)

            Finally
                mysqlconn.Close()
            End Try
            ' As on SQL Server: the processed period is told, and closing makes the next opening
            ' reload it rather than show the old one.
            If isSuccess Then
                ' _month_no/_year_no already hold the period just posted, padded to two and four
                ' digits.
                g.sendOK("ประมวลผลค่าเสื่อมเดือน " & _month_no & " ปี " & _year_no & " เสร็จสิ้น")
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Loads the last processed period into the form's fields and text boxes; an empty
    ''' _month_no/_year_no after this is what loadTotalRecord treats as no period yet.
    ''' </summary>
    Private Sub initialData()
        ' The same reading serves both servers; only the connection and the query differ.
        Dim conn As IDbConnection = sqlconn
        Dim query As String = monthYearSql
        If My.Settings.selectedServer <> "SQL Server" Then
            conn = mysqlconn
            query = monthYearmySql
        End If

        conn.Open()

        Try
            Dim cmd As IDbCommand = conn.CreateCommand
            cmd.CommandText = query
            Dim rd As IDataReader = cmd.ExecuteReader
            If rd.Read Then
                ' NULL columns read as empty strings through ToString, so a row with both values
                ' missing is treated like no row.
                If rd.Item("DEPRE_MONTH").ToString = "" And rd.Item("DEPRE_YEAR").ToString = "" Then
                    _month = "-"
                    _month_no = ""
                    _year = "-"
                    _year_no = ""
                Else
                    ' Padding turns a stored 3 into "03" and the year into four digits, so
                    ' getMonthName and the later "12"/"01" checks see fixed-width text.
                    _month = g.getMonthName(rd.Item("DEPRE_MONTH").ToString.PadLeft(2, "0"), "ENG")
                    _month_no = rd.Item("DEPRE_MONTH").ToString.PadLeft(2, "0")
                    _year = rd.Item("DEPRE_YEAR").ToString.PadLeft(4, "0")
                    _year_no = rd.Item("DEPRE_YEAR").ToString.PadLeft(4, "0")
                End If
            Else
                _month = "-"
                _month_no = ""
                _year = "-"
                _year_no = ""
            End If
            rd.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        Finally
            conn.Close()
        End Try

        ' Runs after the Try, so the boxes show whatever the fields hold even if the query failed.
        tbxMonth.Text = _month
        tbxYear.Text = _year
    End Sub

    ''' <summary>
    ''' Undoes depreciation for the current processed period through sqlconn and the
    ''' SPECIAL_ROLLBACK procedure, after showing how many assets it touches and asking for
    ''' confirmation.
    ''' </summary>
    Private Sub btnRollback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollback.Click
        ' Nothing to undo when no period has been processed.
        If String.IsNullOrEmpty(_month_no) OrElse String.IsNullOrEmpty(_year_no) Then
            Exit Sub
        End If
        sqlconn.Open()

        Dim cmd_select As SqlCommand
        Dim dr_select As SqlDataReader
        Dim sqlAdepter_select As SqlDataAdapter

        cmd_select = sqlconn.CreateCommand
        ' Selects only the assets whose DEPRE_DATE lies in the current period, with the same type
        ' and status limits as the process list; assets never depreciated are not included.
        cmd_select.CommandText = " SELECT I.ASSET_CODE " & _
               " FROM ASSET_ITEM I  " & _
               " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
               " WHERE  " & _
                " ( " & _
                " 	AD.DEPRE_DATE IS NOT NULL " & _
                " 	AND " & _
                " 	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH) " & _
                " 	AND " & _
                " 	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	 " & _
                " ) " & _
               " AND I.ASSET_TYPE <> '1' " & _
               " AND I.STATUS = '0' "
        ' CInt turns "03" into 3 for the MONTH() and YEAR() comparison.
        cmd_select.Parameters.AddWithValue("@P_MONTH", CInt(_month_no))
        cmd_select.Parameters.AddWithValue("@P_YEAR", CInt(_year_no))

        'Set data to table display
        sqlAdepter_select = New SqlDataAdapter
        sqlAdepter_select.SelectCommand = cmd_select
        ' This replaces the process list loaded by loadTotalRecord; every path here that does not
        ' close the form calls loadTotalRecord again to restore it.
        DataTable1.Clear()
        sqlAdepter_select.Fill(DataTable1)

        sqlconn.Close()

        If g.sendYesNo("ต้องการยกเลิกการประมวลผลค่าเสื่อมราคางวดประจำเดือน " & g.getMonthName(_month_no, "THA") & " ปี " & _year_no & vbNewLine & "ซึ่งจะมีทั้งหมด " & DataTable1.Rows.Count.ToString & " รายการที่จะถูกประมวลผลย้อนหลัง ยืนยันหรือไม่?") = DialogResult.Yes Then
            If _month_no <> "" And _year_no <> "" Then
                Dim success As Boolean = False
                Dim nline As Integer = 0

                'Try process
                ProgressBarControl1.Properties.Step = 1
                ProgressBarControl1.Properties.PercentView = False
                ProgressBarControl1.Properties.Maximum = DataTable1.Rows.Count()
                ProgressBarControl1.Properties.Minimum = 0


                sqlconn.Open()


                ' All per-asset rollbacks and the history delete commit together or not at all.
                Dim sqltrans As SqlTransaction = sqlconn.BeginTransaction

                Try
                    For Each row As System.Data.DataRow In DataTable1.Rows()
                        Dim cmd As SqlCommand = sqlconn.CreateCommand
                        'Call Stored Procedure
                        cmd.commandText = "[SPECIAL_ROLLBACK]"
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.CommandTimeout = 500
                        cmd.transaction = sqltrans
                        cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                        cmd.Parameters.AddWithValue("@P_ASSET_CODE", row("ASSET_CODE").ToString.Trim)
                        cmd.ExecuteNonQuery()
                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()

                        nline += 1
                        lblStatus.Text = "ประมวลผลย้อนกลับแล้ว " & nline & " รายการจาก " & ProgressBarControl1.Properties.Maximum & " รายการ"
                        lblStatus.Update()
                    Next

                    Dim cmd_delete_month_year_history As SqlCommand = sqlconn.CreateCommand
                    cmd_delete_month_year_history.transaction = sqltrans
                    ' Removing the period's history row makes the previous '*' row the newest, so
                    ' the next opening treats that period as current.
                    cmd_delete_month_year_history.commandText = "DELETE FROM ASSET_DEPRE_MONTH_YEAR_HISTORY " & _
                                                                " WHERE DEPRE_YEAR = @P_YEAR" & _
                                                                " AND DEPRE_MONTH = @P_MONTH"
                    ' Compared as unpadded text such as "3", the form that btnProcess inserts on
                    ' SQL Server.
                    cmd_delete_month_year_history.Parameters.AddWithValue("@P_YEAR", CInt(_year_no).ToString)
                    cmd_delete_month_year_history.Parameters.AddWithValue("@P_MONTH", CInt(_month_no).ToString)
                    cmd_delete_month_year_history.ExecuteNonQuery()
                    sqltrans.Commit()
                    success = True
                Catch ex As Exception
                    sqltrans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try

                If success Then
                    g.sendOK("ยกเลิกประมวลผลค่าเสื่อมเดือน " & _month_no & " ปี " & _year_no & " เสร็จสิ้น")

                    Me.Close()
                Else
                    ' The rollback list is still in DataTable1 after a failure, so reload the due
                    ' assets in its place.
                    Call loadTotalRecord()
                End If
            End If
        Else
            ' Declined: restore the process list replaced above.
            Call loadTotalRecord()
        End If

    End Sub

    ''' <summary>
    ''' Returns the month after monthNo/yearNo as "MM,YYYY" for the caller to split on the comma:
    ''' "9","2023" gives "10,2023" and "12","2023" gives "01,2024".
    ''' </summary>
    Private Function getNextMonthYear(ByVal monthNo As String, ByVal yearNo As String) As String
        Dim tempResult As String = ""
        If monthNo.PadLeft(2, "0").Equals("12") Then
            tempResult &= "01" & ","
            tempResult &= (CInt(yearNo) + 1).ToString.PadLeft(4, "0")
        Else
            tempResult &= (CInt(monthNo) + 1).ToString.PadLeft(2, "0") & ","
            tempResult &= yearNo.PadLeft(4, "0")
        End If
        Return tempResult
    End Function


End Class
