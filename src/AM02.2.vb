' Runs a monthly depreciation batch over assets and can undo the latest batch, against SQL Server
' or MySQL as chosen by My.Settings.selectedServer. On load, initialData reads the newest flagged
' row of ASSET_DEPRE_MONTH_YEAR_HISTORY into the period fields. loadTotalRecord then uses that
' period to fill DataTable1 with the asset codes due next, offering a starting period on a first
' run. btnProcess_Click sends each DataTable1 row to a stored procedure inside one transaction and
' appends a history row. btnRollback_Click refills DataTable1 with assets depreciated in the
' recorded period, reverses them and deletes that period's history. The period strings and
' firstTimeFlag are shared state, so Load must run before either button.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class AM02
    Dim g As New generalClass
    Dim d As New dbClass

    ''' <summary>
    ''' Display text for tbxMonth and tbxYear; "-" when no period has been recorded.
    ''' </summary>
    Private _month As String
    ''' <summary>
    ''' Numeric period strings read by every method. initialData pads them to "MM" and "YYYY" and
    ''' uses "" for no history. The first-run prompt and the MySQL branch of btnProcess_Click
    ''' overwrite them.
    ''' </summary>
    Private _month_no As String
    Private _year As String
    Private _year_no As String

    ''' <summary>
    ''' Set by loadTotalRecord when the starting-period prompt was shown. btnProcess_Click reads it
    ''' to decide whether to store _month_no as is or the month after it.
    ''' </summary>
    Private firstTimeFlag As Boolean
    ''' <summary>
    ''' One connection of each kind lives as long as the form. Load sets the connection string, and
    ''' each operation opens and closes it around its own work.
    ''' </summary>
    Private sqlconn As New SqlConnection
    Private mysqlconn As New MySqlConnection

    ''' <summary>
    ''' Both queries return the newest '*' row by PROCESS_DATE and differ only in row-limit syntax:
    ''' TOP 1 versus LIMIT 1.
    ''' </summary>
    Private monthYearSql As String = "SELECT TOP 1 DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC"
    Private monthYearmySql As String = _
        "SELECT DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 "


    Private Sub AM02_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the menu entry on main that opened this form.
        main.mnuAM02.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' Builds the list of assets due for the period after the recorded one and sizes the progress
    ''' bar to it. It needs _month_no and _year_no set by initialData, and it runs again after a
    ''' declined rollback.
    ''' </summary>
    Private Sub loadTotalRecord()
        Dim depre_month, depre_year, beginDate, beginMonth As Integer
        Dim _dataunavailable_flag As Boolean

        firstTimeFlag = False

        ' Empty strings mean no history and become 0. Any other non-numeric text makes the
        ' implicit conversion throw before the Try, so that error is not caught here.
        If _month_no.Trim() = "" Then
            depre_month = 0
        Else
            depre_month = _month_no.Trim()
        End If

        If _year_no.Trim() = "" Then
            depre_year = 0
        Else
            depre_year = _year_no.Trim()
        End If

        ' Works out the period after the last processed one: beginDate holds its month and
        ' beginMonth its year. Month 12 of year Y gives 1 and Y+1; month 7 gives 8 and Y.
        If depre_month = 12 Then
            beginDate = 1
            beginMonth = depre_year + 1
        Else
            beginDate = depre_month + 1
            beginMonth = depre_year
        End If

        _dataunavailable_flag = False

        sqlconn.Open()
        Try
            'เช็ควาเคยมีการประมวลผลหรือไม่
            Dim sqlcmd As SqlCommand = sqlconn.CreateCommand()
            ' The outer brackets make the ASSET_TYPE and STATUS conditions apply to both bracketed
            ' branches. Assets with no DEPRE_DATE match on start month and year together with
            ' those conditions.
            sqlcmd.CommandText = " SELECT I.ASSET_CODE " & _
                                " FROM ASSET_ITEM I  " & _
                                " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
                                " WHERE  " & _
                                " ( (  " & _
                                "	AD.DEPRE_DATE IS NULL  " & _
                                "	AND  " & _
                                "	(CASE WHEN I.INSTALL_DATE IS NULL THEN MONTH(I.BUY_DATE) ELSE MONTH(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_MONTH)  " & _
                                "	AND  " & _
                                "	(CASE WHEN I.INSTALL_DATE IS NULL THEN YEAR(I.BUY_DATE) ELSE YEAR(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_YEAR)  " & _
                                ")  OR  (  " & _
                                "	AD.DEPRE_DATE IS NOT NULL  " & _
                                "	AND  " & _
                                "	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH)  " & _
                                "	AND  " & _
                                "	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	  ) )  " & _
                                "AND I.ASSET_TYPE <> '1'  " & _
                                "AND I.STATUS = '0' "
            ' The @P_MONTH/@P_YEAR pair matches assets already depreciated in the recorded period.
            ' The begin pair matches never-depreciated assets whose install date, or buy date when
            ' install is null, falls in the following period. With no history depre_month is 0, so
            ' the DEPRE_DATE branch matches nothing.
            sqlcmd.Parameters.AddWithValue("@P_MONTH", depre_month)
            sqlcmd.Parameters.AddWithValue("@P_YEAR", depre_year)
            sqlcmd.Parameters.AddWithValue("@P_BEGIN_MONTH", beginDate)
            sqlcmd.Parameters.AddWithValue("@P_BEGIN_YEAR", beginMonth)
            Dim reader1 As SqlDataReader = sqlcmd.ExecuteReader()
            ' Only the first row is read. A row whose first column is anything but the text "0"
            ' means work exists. An empty result with no history leaves the flag False and leads
            ' to the first-run prompt below.
            If reader1.Read() Then
                If reader1.Item(0).ToString() = "0" Then
                    _dataunavailable_flag = False
                Else
                    _dataunavailable_flag = True
                End If
            Else
                lblStatus.Text = "ไม่พบรายการที่พร้อมประมวลผล"
                ' With a recorded period but nothing due, the flag is set so no first-run prompt
                ' appears.
                If _month_no.Trim() <> "" Then _dataunavailable_flag = True
            End If
            reader1.Close()

            'กรณียังไม่เคยมีการประมวลผลให้แปะข้อความการใช้ค่าเริ่มต้น
            If Not _dataunavailable_flag Then
                firstTimeFlag = True

                Dim test As String
                Dim minMonth As String = ""
                Dim minYear As String = ""
                Dim sqlcmd_check_min_year_month As SqlCommand = sqlconn.CreateCommand()
                ' Earliest purchase by date; the CONVERT to style 120 text sorts by calendar date.
                sqlcmd_check_min_year_month.CommandText = "SELECT TOP 1 MONTH(BUY_DATE) [NEW_MONTH], YEAR(BUY_DATE) [NEW_YEAR] FROM ASSET_ITEM ORDER BY CONVERT(VARCHAR(10), BUY_DATE, 120) ASC"
                Dim sqlReader As SqlDataReader = sqlcmd_check_min_year_month.ExecuteReader

                ' If ASSET_ITEM is empty both values stay "", and choosing Yes below makes CInt
                ' throw into the Catch.
                If sqlReader.Read Then
                    minMonth = sqlReader("NEW_MONTH").ToString
                    minYear = sqlReader("NEW_YEAR").ToString
                End If

                sqlReader.Close()

                test = ""
                test = "ไม่พบการประมวลผลใดๆก่อนหน้านี้ ระบบจึงจะทำการเริ่มต้นประมวลผลจาก" & vbNewLine
                test &= "เดือนและปีที่ซื้อของทรัพย์สิน ที่น้อยที่สุดในฐานข้อมูล ซึ่งก็คือเดือน " & _
                    minMonth & " และปี " & minYear & vbNewLine
                test &= "โดยระบบจะนำเอาทรัพย์สินที่ซื้อในเดือนและปีนี้มาเริ่มต้นคำนวณเป็นงวดแรก" & vbNewLine
                test &= "และการประมวลผลครั้งถัดไปก็จะเพิ่มขึ้นไปครั้งละ 1 เดือน" & vbNewLine & vbNewLine
                test &= "หากยอมรับการประมวลผลดังกล่าว กด Yes" & vbNewLine
                test &= "หากต้องการเริ่มงวดแรกจากเดือนและปีปัจจุบัน กด No"

                If g.sendYesNo(test) = Windows.Forms.DialogResult.Yes Then
                    ' Yes keeps the unpadded month from MONTH(), e.g. "3". No uses the current
                    ' month padded, e.g. "03". Either way only the begin pair changes; depre_month
                    ' and depre_year keep their values.
                    _month_no = minMonth
                    _year_no = minYear
                    beginDate = CInt(minMonth)
                    beginMonth = CInt(minYear)
                Else
                    _month_no = Date.Now.Month.ToString.PadLeft(2, "0")
                    _year_no = Date.Now.Year.ToString.PadLeft(4, "0")
                    beginDate = CInt(_month_no)
                    beginMonth = CInt(_year_no)
                End If
            Else
                firstTimeFlag = False
            End If

            ' Same query as the check above, rerun because the prompt may have replaced beginDate
            ' and beginMonth. Its rows are the list that btnProcess_Click will process.
            Dim sqlcmd1 As SqlCommand = sqlconn.CreateCommand()
            sqlcmd1.CommandText = " SELECT I.ASSET_CODE " & _
                                    " FROM ASSET_ITEM I  " & _
                                    " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
                                    " WHERE  " & _
                                    " ( (  " & _
                                    "	AD.DEPRE_DATE IS NULL  " & _
                                    "	AND  " & _
                                    "	(CASE WHEN I.INSTALL_DATE IS NULL THEN MONTH(I.BUY_DATE) ELSE MONTH(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_MONTH)  " & _
                                    "	AND  " & _
                                    "	(CASE WHEN I.INSTALL_DATE IS NULL THEN YEAR(I.BUY_DATE) ELSE YEAR(I.INSTALL_DATE) END) = CONVERT(INT, @P_BEGIN_YEAR)  " & _
                                    ")  OR  (  " & _
                                    "	AD.DEPRE_DATE IS NOT NULL  " & _
                                    "	AND  " & _
                                    "	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH)  " & _
                                    "	AND  " & _
                                    "	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	  ) )  " & _
                                    "AND I.ASSET_TYPE <> '1'  " & _
                                    "AND I.STATUS = '0' "
            sqlcmd1.Parameters.AddWithValue("@P_MONTH", depre_month)
            sqlcmd1.Parameters.AddWithValue("@P_YEAR", depre_year)
            sqlcmd1.Parameters.AddWithValue("@P_BEGIN_MONTH", beginDate)
            sqlcmd1.Parameters.AddWithValue("@P_BEGIN_YEAR", beginMonth)
            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = sqlcmd1

            ' Clearing first keeps rows from an earlier load or from a rollback preview from
            ' piling up in the shared table.
            DataTable1.Clear()
            adapter.Fill(DataTable1)

            lblStatus.Text = "มีรายการที่พร้อมประมวลผลทั้งหมด " & DataTable1.Rows.Count.ToString & " รายการ"
            ' Step 1 with Maximum equal to the row count makes each processed asset advance the
            ' bar by one.
            ProgressBarControl1.Properties.Step = 1
            ProgressBarControl1.Properties.PercentView = False
            ProgressBarControl1.Properties.Maximum = DataTable1.Rows.Count
            ProgressBarControl1.Properties.Minimum = 0
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        sqlconn.Close()
    End Sub


    Private Sub AM02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            ' The same connection string is given to whichever provider is selected; the other
            ' connection stays unconfigured.
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        ' initialData must run before loadTotalRecord because it supplies _month_no and _year_no.
        initialData()
        Me.Icon = main.Icon

        ' loadTotalRecord and initialData have only a SQL Server branch.
        If My.Settings.selectedServer = "SQL Server" Then loadTotalRecord()
    End Sub

    Private Sub btnProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        Dim processFlag As Boolean = False
        Dim nextDepreMonth As String = String.Empty
        Dim nextDepreYear As String = String.Empty

        ' SQL Server path: every asset call and the history insert share one transaction, so a
        ' failure on any asset undoes the whole batch.
        If My.Settings.selectedServer = "SQL Server" Then
            Me.Cursor = Cursors.WaitCursor

            Dim recordCount As Integer = 0
            Dim mainMessage As String = ""

            sqlconn.Open()
            Dim sqlTran As SqlTransaction = sqlconn.BeginTransaction()
            Try

                For Each dr As DataRow In DataTable1.Rows
                    Dim sqlcmd As SqlCommand = sqlconn.CreateCommand()
                    sqlcmd.CommandText = "[SPECIAL_DEPRE_PROCESS]"
                    sqlcmd.CommandType = CommandType.StoredProcedure
                    ' Allows up to 500 seconds for each asset's procedure call.
                    sqlcmd.CommandTimeout = 500
                    sqlcmd.Transaction = sqlTran
                    sqlcmd.Parameters.AddWithValue("@P_ASSET_CODE", dr("ASSET_CODE").ToString.Trim)
                    sqlcmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    sqlcmd.Parameters.Add("@P_OUTPUT_MSG", SqlDbType.VarChar, 1024)
                    sqlcmd.Parameters("@P_OUTPUT_MSG").Direction = ParameterDirection.Output
                    sqlcmd.ExecuteNonQuery()

                    ProgressBarControl1.PerformStep()
                    ProgressBarControl1.Update()

                    recordCount = recordCount + 1
                    lblStatus.Text = "ประมวลผลแล้ว " & recordCount & " รายการจาก " & CInt(ProgressBarControl1.Properties.Maximum) & " รายการ"
                    lblStatus.Update()
                Next

                ' On a first run the chosen starting period itself is recorded. Otherwise the
                ' month after _month_no is recorded, so the history moves forward one month per
                ' run.
                If firstTimeFlag Then
                    nextDepreMonth = _month_no
                    nextDepreYear = _year_no
                Else
                    ' The result is unpadded: "06" gives "7". "12" with year Y becomes "13", which
                    ' wraps to "1" and Y+1.
                    nextDepreMonth = (CInt(_month_no) + 1).ToString
                    nextDepreYear = _year_no

                    If nextDepreMonth = "13" Then
                        nextDepreMonth = "1"
                        nextDepreYear = (CInt(_year_no) + 1).ToString
                    End If
                End If

                Dim sqlcmd4 As SqlCommand = sqlconn.CreateCommand()
                sqlcmd4.Transaction = sqlTran
                ' The '*' flag and GETDATE() make this the row monthYearSql returns next time, so
                ' the following run starts from this period.
                sqlcmd4.CommandText = "INSERT INTO [ASSET_DEPRE_MONTH_YEAR_HISTORY]([DEPRE_MONTH], [DEPRE_YEAR], [PROCESS_FLAG], [USER_ID], [PROCESS_DATE]) VALUES(@P_MONTH, @P_YEAR, '*', @P_USER_ID, GETDATE())"
                sqlcmd4.Parameters.AddWithValue("@P_MONTH", nextDepreMonth)
                sqlcmd4.Parameters.AddWithValue("@P_YEAR", nextDepreYear)
                sqlcmd4.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                sqlcmd4.ExecuteNonQuery()

                sqlTran.Commit()
                processFlag = True


            Catch ex As Exception
                sqlTran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try

            ' processFlag is set only after Commit. Closing the form then means the next opening
            ' rereads history and rebuilds DataTable1.
            If processFlag Then
                g.sendOK("ประมวลผลค่าเสื่อมเดือน " & nextDepreMonth & " ปี " & nextDepreYear & " เสร็จสิ้น")
                Me.Close()
            End If

        Else

            ' Calculate current month and year

            Dim processMonth As String = ""
            Dim processYear As String = ""

            Dim nextmonth As String = ""

            ' MySQL path: a single procedure handles the whole period, so DataTable1 is not used.
            ' "0","0" stands for no history and starts from the current month.
            If (_month_no = "0" And _year_no = "0") Then
                Dim currentDate As Date = Date.Now
                processMonth = Date.Now.Month.ToString.PadLeft(2, "0")
                processYear = Date.Now.Year.ToString.PadLeft(4, "0")

                _month_no = Date.Now.Month.ToString.PadLeft(2, "0")
                _year_no = Date.Now.Year.ToString.PadLeft(4, "0")

            Else
                ' Advances the stored period by one month and takes processMonth/processYear as
                ' the month before the new value. For example, "12","Y" becomes "01",Y+1, so
                ' processMonth is "12" and processYear is Y padded.
                Dim shortDate() As String = getNextMonthYear(_month_no, _year_no).Split(",")
                _month_no = shortDate(0)
                _year_no = shortDate(1)

                If _month_no = "01" Then
                    processMonth = "12"
                    processYear = (CInt(_year_no) - 1).ToString.PadLeft(4, "0")
                Else
                    processMonth = (CInt(_month_no) - 1).ToString.PadLeft(2, "0")
                    processYear = _year_no
                End If
            End If


            mysqlconn.Open()
            Dim sqlTran As MySqlTransaction = mysqlconn.BeginTransaction()

            Try

                Dim sqlcmd As MySqlCommand = mysqlconn.CreateCommand()
                sqlcmd.Transaction = sqlTran
                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.CommandText = "DEPRECIATION_PROCESS"
                ' P_MONTH and P_YEAR are the period being processed; P_NEXT_MONTH and P_NEXT_YEAR
                ' are the one after it.
                sqlcmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                sqlcmd.Parameters.AddWithValue("?P_MONTH", processMonth)
                sqlcmd.Parameters.AddWithValue("?P_YEAR", processYear)
                sqlcmd.Parameters.AddWithValue("?P_NEXT_MONTH", _month_no)
                sqlcmd.Parameters.AddWithValue("?P_NEXT_YEAR", _year_no)


                ' Add output parameter for procedure
                sqlcmd.Parameters.Add("?O_TOTAL_RECORD", MySqlDbType.Int16, 256)
                sqlcmd.Parameters("?O_TOTAL_RECORD").Direction = ParameterDirection.Output

                sqlcmd.Parameters.Add("?O_TOTAL_EXPIRE", MySqlDbType.Int16, 256)
                sqlcmd.Parameters("?O_TOTAL_EXPIRE").Direction = ParameterDirection.Output

                sqlcmd.Parameters.Add("?O_MONTH", MySqlDbType.VarChar, 255)
                sqlcmd.Parameters("?O_MONTH").Direction = ParameterDirection.Output

                sqlcmd.Parameters.Add("?O_YEAR", MySqlDbType.VarChar, 255)
                sqlcmd.Parameters("?O_YEAR").Direction = ParameterDirection.Output


                ' Call procedure
                sqlcmd.ExecuteNonQuery()

                ' Output parameter values are filled only once ExecuteNonQuery has returned.
                Dim totalRecord As Integer = CInt(sqlcmd.Parameters("?O_TOTAL_RECORD").Value)
                Dim totalExpire As Integer = CInt(sqlcmd.Parameters("?O_TOTAL_EXPIRE").Value)
                nextDepreMonth = sqlcmd.Parameters("?O_MONTH").Value
                nextDepreYear = sqlcmd.Parameters("?O_YEAR").Value

                sqlTran.Commit()
                processFlag = True


            Catch ex As Exception
                ' Rolls back everything the procedure did in this call before reporting the error.
                sqlTran.Rollback()
                processFlag = False
                g.sendError("พบข้อผิดพลาดระหว่างการประมวลผลค่าเสื่อมราคา ข้อความระบบคือ" & vbNewLine & ex.Message)

            Finally
                mysqlconn.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the latest recorded period into the period fields and shows it. Only the SQL Server
    ''' branch reads the database.
    ''' </summary>
    Private Sub initialData()
        'สำหรับฐานข้อมูล SQL Server
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                Dim sqlcmd As SqlCommand = sqlconn.CreateCommand()
                sqlcmd.CommandText = monthYearSql
                Dim reader As SqlDataReader = sqlcmd.ExecuteReader()
                If reader.Read Then
                    ' A DBNull column gives "" through ToString, so a row with both columns empty
                    ' counts as no history. A row with only one empty column takes the Else
                    ' branch, where PadLeft turns "" into "00".
                    If reader.Item("DEPRE_MONTH").ToString = "" And reader.Item("DEPRE_YEAR").ToString = "" Then
                        _month = "-"
                        _month_no = ""
                        _year = "-"
                        _year_no = ""
                    Else
                        ' PadLeft turns "7" into "07". The padded forms are what the rollback
                        ' prompt and getNextMonthYear receive.
                        _month = g.getMonthName(reader.Item("DEPRE_MONTH").ToString.PadLeft(2, "0"), "ENG")
                        _month_no = reader.Item("DEPRE_MONTH").ToString.PadLeft(2, "0")
                        _year = reader.Item("DEPRE_YEAR").ToString.PadLeft(4, "0")
                        _year_no = reader.Item("DEPRE_YEAR").ToString.PadLeft(4, "0")
                    End If
                Else
                    _month = "-"
                    _month_no = ""
                    _year = "-"
                    _year_no = ""
                End If
                reader.Close()

            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        End If

        'แสดงข้อมูลงวดที่ทำการประมวลล่าสุดของ Bulk Process นี้
        tbxMonth.Text = _month
        ' With MySQL selected, the fields have not been assigned here, so these boxes show
        ' whatever the fields already hold.
        tbxYear.Text = _year
    End Sub
    ''' <summary>
    ''' Reverses the most recently recorded period. It lists the affected assets, asks for
    ''' confirmation, then calls SPECIAL_ROLLBACK per asset and deletes that period's history rows
    ''' in one transaction.
    ''' </summary>
    Private Sub btnRollback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollback.Click
        Dim processFlag As Boolean

        Dim sqlcmd As SqlCommand

        ' With no recorded period there is nothing to undo.
        If _month_no = "" Or _year_no = "" Then Exit Sub

        sqlconn.Open()
        Try
            sqlcmd = sqlconn.CreateCommand()

            ' Only the DEPRE_DATE branch is kept, so assets never depreciated are not listed for
            ' rollback.
            sqlcmd.CommandText = " SELECT I.ASSET_CODE " & _
                                " FROM ASSET_ITEM I  " & _
                                " LEFT JOIN ASSET_DEPRE_INFO AD ON I.ASSET_CODE = AD.ASSET_CODE  " & _
                                " WHERE  " & _
                                " (  " & _
                                "	AD.DEPRE_DATE IS NOT NULL  " & _
                                "	AND  " & _
                                "	MONTH(AD.DEPRE_DATE) = CONVERT(INT, @P_MONTH)  " & _
                                "	AND  " & _
                                "	YEAR(AD.DEPRE_DATE) = CONVERT(INT, @P_YEAR)	  )  " & _
                                "AND I.ASSET_TYPE <> '1'  " & _
                                "AND I.STATUS = '0' "
            ' This runs before confirmation so the prompt can show the count. An empty _month_no has
            ' already returned above.
            sqlcmd.Parameters.AddWithValue("@P_MONTH", CInt(_month_no))
            sqlcmd.Parameters.AddWithValue("@P_YEAR", CInt(_year_no))

            Dim adapter As New SqlDataAdapter
            adapter.SelectCommand = sqlcmd

            DataTable1.Clear()
            adapter.Fill(DataTable1)
        Finally
            sqlconn.Close()
        End Try


        ' The count comes from DataTable1, which now holds the rollback candidates rather than the
        ' processing list.
        If g.sendYesNo("ต้องการยกเลิกการประมวลผลค่าเสื่อมราคางวดประจำเดือน " & g.getMonthName(_month_no, "THA") & " ปี " & _year_no & vbNewLine & _
                       "ซึ่งจะมีทั้งหมด " & DataTable1.Rows.Count.ToString & " รายการที่จะถูกประมวลผลย้อนหลัง ยืนยันหรือไม่?") = Windows.Forms.DialogResult.Yes Then

            If _month_no <> "" And _year_no <> "" Then
                processFlag = False
                Dim recordCount As Integer = 0

                ' Resizes the progress bar for the rollback list, one step per asset.
                ProgressBarControl1.Properties.Step = 1
                ProgressBarControl1.Properties.PercentView = False
                ProgressBarControl1.Properties.Maximum = DataTable1.Rows.Count
                ProgressBarControl1.Properties.Minimum = 0

                sqlconn.Open()
                Dim sqlTran As SqlTransaction
                ' Asset reversals and the history delete commit or roll back together.
                sqlTran = sqlconn.BeginTransaction()
                Try

                    For Each dr As DataRow In DataTable1.Rows
                        Dim sqlcmd1 As SqlCommand = sqlconn.CreateCommand()
                        sqlcmd1.CommandText = "[SPECIAL_ROLLBACK]"
                        sqlcmd1.CommandType = CommandType.StoredProcedure
                        sqlcmd1.CommandTimeout = 500
                        sqlcmd1.Transaction = sqlTran
                        sqlcmd1.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                        sqlcmd1.Parameters.AddWithValue("@P_ASSET_CODE", dr("ASSET_CODE").ToString.Trim)
                        sqlcmd1.ExecuteNonQuery()

                        ProgressBarControl1.PerformStep()
                        ProgressBarControl1.Update()

                        recordCount = recordCount + 1
                        lblStatus.Text = "ประมวลผลย้อนกลับแล้ว " & recordCount & " รายการจาก " & CInt(ProgressBarControl1.Properties.Maximum) & " รายการ"
                        lblStatus.Update()
                    Next

                    Dim sqlcmd2 As SqlCommand = sqlconn.CreateCommand()
                    sqlcmd2.Transaction = sqlTran
                    'Delete the depreciation history record of the specific month
                    sqlcmd2.CommandText = "DELETE FROM ASSET_DEPRE_MONTH_YEAR_HISTORY " & _
                                          " WHERE DEPRE_YEAR = @P_YEAR AND " & _
                                          "DEPRE_MONTH = @P_MONTH"
                    ' CInt then ToString drops padding, so "07" is sent as "7". Every history row
                    ' for that month and year is deleted, whatever its PROCESS_FLAG.
                    sqlcmd2.Parameters.AddWithValue("@P_YEAR", CInt(_year_no).ToString)
                    sqlcmd2.Parameters.AddWithValue("@P_MONTH", CInt(_month_no).ToString)
                    sqlcmd2.ExecuteNonQuery()

                    sqlTran.Commit()
                    processFlag = True

                Catch ex As Exception
                    sqlTran.Rollback()
                    g.sendError(ex.Message)

                Finally
                    sqlconn.Close()
                End Try


                ' On success the form closes, and reopening it rereads the now-previous period as
                ' current.
                If processFlag Then
                    g.sendOK("ยกเลิกประมวลผลค่าเสื่อมเดือน " & _month_no & " ปี " & _year_no & " เสร็จสิ้น")
                    Me.Close()
                End If
            End If
        Else
            ' Declining leaves DataTable1 holding rollback candidates, so it is rebuilt with the
            ' processing list before Process can use it.
            loadTotalRecord()
        End If
    End Sub

    ''' <summary>
    ''' Returns the following period as "MM,YYYY" for callers to split on the comma. "12" with year
    ''' Y gives "01,Y+1" padded, and "9" gives "10". Non-numeric input makes CInt throw.
    ''' </summary>
    Private Function getNextMonthYear(ByVal monthNo As String, ByVal yearNo As String) As String
        Dim tmp As String = ""
        If monthNo.PadLeft(2, "0") = "12" Then
            tmp &= "01,"
            tmp &= (CInt(yearNo) + 1).ToString.PadLeft(4, "0")
        Else
            tmp &= (CInt(monthNo) + 1).ToString.PadLeft(2, "0") & ","
            tmp &= yearNo.PadLeft(4, "0")
        End If
        Return tmp
    End Function
End Class
