' Loads, edits and saves the depreciation settings of one asset on a form, running each database
' step against SQL Server or MySQL according to My.Settings.selectedServer. The same logic is
' written twice, with parameters prefixed @ or ? to match. Leaving the asset code box calls
' getAssetDepreInfo, which fills the text boxes and radio groups and refills the shared
' depreHistTable; GridView1_FocusedRowChanged then reads that table to show one year's monthly
' figures and running totals. Saving passes the controls to the AM03_SAVE procedure, while
' rollback calls SPECIAL_ROLLBACK and then reloads the asset. Each operation opens its server's
' connection at the start and closes it when done.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class AM03
    Inherits System.Windows.Forms.Form
    '##########################################################################################################################################
    '##########################################################################################################################################

    '##########################################################################################################################################
    '	getAssetDepreInfo
    '##########################################################################################################################################
    Private Sub getAssetDepreInfo(ByVal assetCode As String)
        ' Both branches do the same two reads and the same control mapping. The SQL Server branch
        ' uses sqlconn and the other uses mysqlconn, and each closes its connection in Finally, so
        ' a failed query still releases it for the next operation.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                Dim cmd1 As SqlCommand = sqlconn.CreateCommand
                ' The first query reads the asset row together with its depreciation settings. The
                ' LEFT JOIN keeps an asset that has no ASSET_DEPRE_INFO row; its D columns then
                ' come back as DBNull, which ToString turns into empty text below. Style 103
                ' formats dates as day/month/year text, the same layout the MySQL branch gets from
                ' DATE_FORMAT, so the boxes are filled alike on both servers.
                cmd1.CommandText = "SELECT I.ASSET_CODE " & _
                                    " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                    " ,I.LIFE " & _
                                    " ,CONVERT(VARCHAR(10), I.EXPIRE_DATE, 103) EXPIRE_DATE " & _
                                    " ,I.BUY_PRICE " & _
                                    " ,I.CAL_PRICE " & _
                                    " ,D.SCRAP_VALUE " & _
                                    " ,CONVERT(VARCHAR(10), D.DEPRE_DATE, 103) DEPRE_DATE " & _
                                    " ,D.DEPRE_TYPE " & _
                                    " ,D.DEPRE_RATE " & _
                                    " ,D.SCRAP_FLAG " & _
                                    " ,D.DIV_FLAG " & _
                                    " ,D.DEPRE_TOTAL " & _
                                    " ,CONVERT(VARCHAR(10), I.INSTALL_DATE, 103) INSTALL_DATE " & _
                                    " ,I.STATUS " & _
                                    " FROM ASSET_ITEM I LEFT JOIN ASSET_DEPRE_INFO D ON I.ASSET_CODE = D.ASSET_CODE " & _
                                    " WHERE I.ASSET_CODE = @P_CODE "
                cmd1.Parameters.AddWithValue("@P_CODE", assetCode)
                Dim dr1 As SqlDataReader
                dr1 = cmd1.ExecuteReader
                ' Only the first returned row is read. If nothing matches, the Else shows an error
                ' and clears the form.
                If dr1.Read Then
                    _status = dr1.Item("STATUS").ToString
                    ' Statuses 1, 2 and 3 block editing: the user gets an error and clearForm
                    ' empties the form, so none of the fields below are filled. Any other status,
                    ' including empty text, loads the record. The history query after dr1.Close
                    ' still runs in both cases.
                    If _status = "1" Or _status = "2" Or _status = "3" Then
                        g.sendError("ทรัพย์สินที่มีสถานะสูญหาย ขาย หรือบริจาค  ไม่สามารถแก้ไขได้")
                        clearForm()
                    Else
                        ' Values are copied as text exactly as the server returns them, so numbers
                        ' keep the server's formatting and a missing depreciation row leaves empty
                        ' boxes.
                        tbxBuyDate.Text = dr1.Item("BUY_DATE").ToString
                        tbxLife.Text = dr1.Item("LIFE").ToString
                        tbxExpireDate.Text = dr1.Item("EXPIRE_DATE").ToString
                        tbxBuyPrice.Text = dr1.Item("BUY_PRICE").ToString
                        tbxCalcPrice.Text = dr1.Item("CAL_PRICE").ToString
                        tbxScrapValue.Text = dr1.Item("SCRAP_VALUE").ToString
                        ' Stored codes map to fixed radio positions: SL to 0, DB to 1 and SYD to
                        ' 2. An unmatched code, such as the empty text from a missing depreciation
                        ' row, leaves the previous selection in place. Changing the index can
                        ' raise rdoDepreType_SelectedIndexChanged, which computes a rate from
                        ' tbxLife, already filled above.
                        Select Case dr1.Item("DEPRE_TYPE").ToString
                            Case "SL" : rdoDepreType.SelectedIndex = 0
                            Case "DB" : rdoDepreType.SelectedIndex = 1
                            Case "SYD" : rdoDepreType.SelectedIndex = 2
                        End Select
                        Select Case dr1.Item("SCRAP_FLAG").ToString
                            Case "IN" : rdoScrapFlag.SelectedIndex = 0
                            Case "EX" : rdoScrapFlag.SelectedIndex = 1
                        End Select
                        Select Case dr1.Item("DIV_FLAG").ToString
                            Case "D" : rdoClacFlag.SelectedIndex = 0
                            Case "M" : rdoClacFlag.SelectedIndex = 1
                        End Select
                        ' Because this runs after the radio groups are set, the stored rate
                        ' replaces any rate that rdoDepreType_SelectedIndexChanged wrote when the
                        ' index changed.
                        tbxDepreRate.Text = dr1.Item("DEPRE_RATE").ToString
                        tbxDepreDate.Text = dr1.Item("DEPRE_DATE").ToString
                        tbxInstallDate.Text = dr1.Item("INSTALL_DATE").ToString
                        tbxAccDepre.Text = dr1.Item("DEPRE_TOTAL").ToString
                    End If
                Else
                    g.sendError("ไม่พบทรัพย์สินที่ระบุ")
                    clearForm()
                End If
                ' The reader is closed before cmd2 runs, because the connection allows only one
                ' open data reader at a time.
                dr1.Close()


                Dim cmd2 As SqlCommand = sqlconn.CreateCommand
                ' Builds one row per year in ASSET_DEPRE_HISTORY, with twelve monthly amounts and
                ' the year total. BOY_AMOUNT and EOY_AMOUNT are looked up per asset and year in
                ' ASSET_DEPRE_INFO_2, and each of those subqueries must return at most one row or
                ' the query fails. The WHERE on H.ASSET_CODE drops rows with no history match, so
                ' an asset without history gives an empty table. LATEST_DEPRE_MONTH and
                ' LATEST_DEPRE_YEAR repeat the same value on every row, taken from the asset's
                ' DEPRE_DATE.
                cmd2.CommandText = " SELECT" & _
                                    "   AI.ASSET_CODE " & _
                                    " , H.DEPRE_YEAR " & _
                                    " , (SELECT AD2.BOY_AMOUNT FROM ASSET_DEPRE_INFO_2 AD2 WHERE AD2.ASSET_CODE = AI.ASSET_CODE AND AD2.DEPRE_YEAR = H.DEPRE_YEAR) [BOY_AMOUNT] " & _
                                    " , H.JAN_DEPRE JAN_DEPRE " & _
                                    " , H.FEB_DEPRE FEB_DEPRE " & _
                                    " , H.MAR_DEPRE MAR_DEPRE " & _
                                    " , H.APR_DEPRE APR_DEPRE " & _
                                    " , H.MAY_DEPRE MAY_DEPRE " & _
                                    " , H.JUN_DEPRE JUN_DEPRE " & _
                                    " , H.JUL_DEPRE JUL_DEPRE " & _
                                    " , H.AUG_DEPRE AUG_DEPRE " & _
                                    " , H.SEP_DEPRE SEP_DEPRE " & _
                                    " , H.OCT_DEPRE OCT_DEPRE " & _
                                    " , H.NOV_DEPRE NOV_DEPRE " & _
                                    " , H.DEC_DEPRE DEC_DEPRE " & _
                                    " , H.ALL_DEPRE " & _
                                    " , (SELECT AD2.EOY_AMOUNT FROM ASSET_DEPRE_INFO_2 AD2 WHERE AD2.ASSET_CODE = AI.ASSET_CODE AND AD2.DEPRE_YEAR = H.DEPRE_YEAR) [EOY_AMOUNT] " & _
                                    " , MONTH(AD.DEPRE_DATE) LATEST_DEPRE_MONTH " & _
                                    " , YEAR(AD.DEPRE_DATE) LATEST_DEPRE_YEAR " & _
                                    "   FROM ASSET_ITEM AI " & _
                                    " LEFT JOIN ASSET_DEPRE_INFO AD ON AI.ASSET_CODE = AD.ASSET_CODE " & _
                                    " LEFT JOIN " & _
                                    "  ( " & _
                                    " 	SELECT ASSET_CODE, DEPRE_YEAR,  " & _
                                    " 	JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, " & _
                                    " 	JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE,  " & _
                                    " 	ALL_DEPRE " & _
                                    " 	FROM ASSET_DEPRE_HISTORY " & _
                                    " ) H ON H.ASSET_CODE = AI.ASSET_CODE " & _
                                    " WHERE H.ASSET_CODE = @P_ASSET_CODE " & _
                                    " ORDER BY AI.ASSET_CODE, H.DEPRE_YEAR ASC "
                ' Fill uses the connection that is already open and leaves it open, so the Finally
                ' block below still has to close it.
                Dim adt As New SqlDataAdapter
                adt.SelectCommand = cmd2
                ' The value comes from tbxAssetCode.Text, not from assetCode; both call sites in
                ' this file pass that same text.
                adt.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                ' Clear empties the rows but keeps the columns, so a reload replaces the previous
                ' asset's years instead of adding to them. If the first query throws, control
                ' jumps to Catch and the old rows stay.
                depreHistTable.Clear()
                adt.Fill(depreHistTable)
            Catch ex As Exception
                ' Any database error is shown to the user and not rethrown, and execution then
                ' continues to the calls after End If.
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else 'My Sql
            ' The MySQL branch does the same first read with ?-prefixed parameters, using
            ' DATE_FORMAT to produce day/month/year text.
            mysqlconn.Open()
            Try
                Dim cmd1 As MySqlCommand = mysqlconn.CreateCommand
                cmd1.CommandText = "SELECT I.ASSET_CODE " & _
                                    " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                    " ,I.LIFE " & _
                                    " ,DATE_FORMAT(I.EXPIRE_DATE, '%d/%m/%Y') EXPIRE_DATE " & _
                                    " ,I.BUY_PRICE " & _
                                    " ,I.CAL_PRICE " & _
                                    " ,D.SCRAP_VALUE " & _
                                    " ,DATE_FORMAT(D.DEPRE_DATE, '%d/%m/%Y') DEPRE_DATE " & _
                                    " ,D.DEPRE_TYPE " & _
                                    " ,D.DEPRE_RATE " & _
                                    " ,D.SCRAP_FLAG " & _
                                    " ,D.DIV_FLAG " & _
                                    " ,D.DEPRE_TOTAL " & _
                                    " ,DATE_FORMAT(I.INSTALL_DATE, '%d/%m/%Y') INSTALL_DATE " & _
                                    " ,I.STATUS " & _
                                    " FROM ASSET_ITEM I LEFT JOIN ASSET_DEPRE_INFO D ON I.ASSET_CODE = D.ASSET_CODE " & _
                                    " WHERE I.ASSET_CODE = ?P_CODE "
                cmd1.Parameters.AddWithValue("?P_CODE", assetCode)
                Dim dr1 As MySqlDataReader
                dr1 = cmd1.ExecuteReader
                If dr1.Read Then
                    _status = dr1.Item("STATUS").ToString
                    If _status = "1" Or _status = "2" Or _status = "3" Then
                        g.sendError("ทรัพย์สินที่มีสถานะสูญหาย ขาย หรือบริจาค  ไม่สามารถแก้ไขได้")
                        clearForm()
                    Else
                        tbxBuyDate.Text = dr1.Item("BUY_DATE").ToString
                        tbxLife.Text = dr1.Item("LIFE").ToString
                        tbxExpireDate.Text = dr1.Item("EXPIRE_DATE").ToString
                        tbxBuyPrice.Text = dr1.Item("BUY_PRICE").ToString
                        tbxCalcPrice.Text = dr1.Item("CAL_PRICE").ToString
                        tbxScrapValue.Text = dr1.Item("SCRAP_VALUE").ToString
                        ' Uses the same code-to-index mapping as the SQL Server branch, so a code
                        ' stored on either server selects the same radio position.
                        Select Case dr1.Item("DEPRE_TYPE").ToString
                            Case "SL" : rdoDepreType.SelectedIndex = 0
                            Case "DB" : rdoDepreType.SelectedIndex = 1
                            Case "SYD" : rdoDepreType.SelectedIndex = 2
                        End Select
                        Select Case dr1.Item("SCRAP_FLAG").ToString
                            Case "IN" : rdoScrapFlag.SelectedIndex = 0
                            Case "EX" : rdoScrapFlag.SelectedIndex = 1
                        End Select
                        Select Case dr1.Item("DIV_FLAG").ToString
                            Case "D" : rdoClacFlag.SelectedIndex = 0
                            Case "M" : rdoClacFlag.SelectedIndex = 1
                        End Select
                        tbxDepreRate.Text = dr1.Item("DEPRE_RATE").ToString
                        tbxDepreDate.Text = dr1.Item("DEPRE_DATE").ToString
                        tbxInstallDate.Text = dr1.Item("INSTALL_DATE").ToString
                        tbxAccDepre.Text = dr1.Item("DEPRE_TOTAL").ToString
                    End If
                Else
                    g.sendError("ไม่พบทรัพย์สินที่ระบุ")
                    clearForm()
                End If
                ' Closed before the adapter reuses mysqlconn, for the same one-open-reader reason
                ' as the SQL Server branch.
                dr1.Close()


                ' Unlike the SQL Server query, this one starts from ASSET_DEPRE_HISTORY and
                ' computes the opening and closing amounts from CAL_PRICE instead of reading
                ' ASSET_DEPRE_INFO_2. With CAL_PRICE 10,000, GET_PRE_DEPRE returning 2,000 and
                ' ALL_DEPRE 1,500, BOY_AMOUNT is 8,000 and EOY_AMOUNT is 6,500.
                Dim cmd2 As MySqlCommand = mysqlconn.CreateCommand
                ' BOY_AMOUNT and EOY_AMOUNT (read by GridView1_FocusedRowChanged and calAllDepre)
                ' come from the history: the price less the years before, then less this year.
                cmd2.CommandText = "SELECT H.ASSET_CODE, " & _
                                    " H.DEPRE_YEAR, " & _
                                    " AI.CAL_PRICE - GET_PRE_DEPRE(H.ASSET_CODE, H.DEPRE_YEAR) BOY_AMOUNT, " & _
                                    " AI.CAL_PRICE - GET_PRE_DEPRE(H.ASSET_CODE, H.DEPRE_YEAR) - H.ALL_DEPRE EOY_AMOUNT, " & _
                                    " H.JAN_DEPRE, " & _
                                    " H.FEB_DEPRE, " & _
                                    " H.MAR_DEPRE, " & _
                                    " H.APR_DEPRE, " & _
                                    " H.MAY_DEPRE, " & _
                                    " H.JUN_DEPRE, " & _
                                    " H.JUL_DEPRE, " & _
                                    " H.AUG_DEPRE, " & _
                                    " H.SEP_DEPRE, " & _
                                    " H.OCT_DEPRE, " & _
                                    " H.NOV_DEPRE, " & _
                                    " H.DEC_DEPRE, " & _
                                    " H.ALL_DEPRE, " & _
                                    " MONTH(I.DEPRE_DATE) LATEST_DEPRE_MONTH, " & _
                                    " YEAR(I.DEPRE_DATE) LATEST_DEPRE_YEAR" & _
                                    " FROM ASSET_DEPRE_HISTORY H" & _
                                    " LEFT JOIN ASSET_DEPRE_INFO I ON H.ASSET_CODE = I.ASSET_CODE " & _
                                    " LEFT JOIN ASSET_ITEM AI ON H.ASSET_CODE = AI.ASSET_CODE " & _
                                    " WHERE H.ASSET_CODE = ?P_ASSET_CODE " & _
                                    " ORDER BY H.DEPRE_YEAR ASC "
                Dim adt As New MySqlDataAdapter
                adt.SelectCommand = cmd2
                adt.SelectCommand.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                depreHistTable.Clear()
                ' Column aliases match the SQL Server query, so GridView1_FocusedRowChanged finds
                ' the same names whichever branch filled the table, even though the column order
                ' differs.
                adt.Fill(depreHistTable)
            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If
        '-----------------------------------------------------------------
        calcNetPrice()
        ' calcNetPrice, lockControl and lockControlForReConfig run after either branch, whether
        ' the load succeeded, threw, or cleared the form for a blocked or unknown asset.
        lockControl()
        lockControlForReConfig()
        '-----------------------------------------------------------------
    End Sub
    '##########################################################################################################################################
    '##########################################################################################################################################
    Private Sub btnRollback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRollback.Click
        ' An empty asset code makes the button do nothing, and no message is shown.
        If Not tbxAssetCode.Text = "" Then
            'กรณี หัวจ้างไม่ให้ตัด ให้ใช้ special rollback (ย้อนกลับการคำนวณเพียงงวดเดียว)
            '-------------------------------------------------------------------------------------------
            If g.sendYesNo("ต้องการประมวลผลข้อมูลย้อนหลังในทรัพย์สินรหัส " & tbxAssetCode.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then
                ' success stays False unless both the procedure call and the commit complete, and
                ' only then is the asset reloaded below.
                Dim success As Boolean = False
                Dim SQLstr As String = ""
                Dim MYSQLstr As String = ""
                If My.Settings.selectedServer = "SQL Server" Then
                    '------------------------------------------------------------------------------------------------------------------
                    sqlconn.Open()
                    ' SPECIAL_ROLLBACK runs inside an explicit transaction. Its changes are
                    ' committed only after ExecuteNonQuery returns, and an exception rolls them
                    ' back before the message is shown.
                    Dim trans As SqlTransaction = sqlconn.BeginTransaction
                    Try
                        Dim cmd As SqlCommand = sqlconn.CreateCommand
                        cmd.CommandText = "[SPECIAL_ROLLBACK]"
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.Transaction = trans
                        cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                        cmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                        cmd.ExecuteNonQuery()
                        trans.Commit()
                        success = True
                    Catch ex As Exception
                        trans.Rollback()
                        success = False
                        g.sendError(ex.Message)
                    End Try
                    sqlconn.Close()
                Else
                    '------------------------------------------------------------------------------------------------------------------
                    mysqlconn.Open()
                    Dim trans As MySqlTransaction = mysqlconn.BeginTransaction
                    Try
                        Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                        ' Calls the same procedure on MySQL; the name has no brackets and the
                        ' parameters use the ? prefix.
                        cmd.CommandText = "SPECIAL_ROLLBACK"
                        cmd.CommandType = CommandType.StoredProcedure
                        cmd.Transaction = trans
                        cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                        cmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                        cmd.ExecuteNonQuery()
                        trans.Commit()
                        success = True
                    Catch ex As Exception
                        trans.Rollback()
                        success = False
                        g.sendError(ex.Message)
                    End Try
                    mysqlconn.Close()
                    '------------------------------------------------------------------------------------------------------------------
                End If
                '-----------------------------------------------------------------------------------------------------------------------------
                If success Then
                    g.sendOK("ทรัพย์สินรหัส " & tbxAssetCode.Text & " ประมวลผลย้อนหลัง 1 งวดเรียบร้อย")
                    ' Reloading refreshes the fields, depreHistTable and the lock state from
                    ' whatever the procedure left in the database.
                    getAssetDepreInfo(tbxAssetCode.Text)
                End If
                '-----------------------------------------------------------------------------------------------------------------------------
            End If
        End If
    End Sub
    '##########################################################################################################################################
    '##########################################################################################################################################
    Private Sub tbxAssetCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxAssetCode.Leave
        ' Leaving the box empty clears the form. Any other text triggers a full reload, even if
        ' the code has not changed since the last load.
        If tbxAssetCode.Text = "" Then
            tbxAssetCode.Text = ""
            clearForm()
        Else
            getAssetDepreInfo(tbxAssetCode.Text)
        End If
    End Sub
    '##########################################################################################################################################
    '	btnSave_Click
    '##########################################################################################################################################
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' checkData stops the save at the first empty required field, before any connection is
        ' opened.
        If checkData() Then
            Dim success As Boolean = False
            If My.Settings.selectedServer = "SQL Server" Then
                '-------------------------------------------------------------------------------------------------------------------------------------
                sqlconn.Open()
                ' AM03_SAVE runs in a transaction that is committed only if the procedure returns
                ' without error. On failure it is rolled back and the message shown, and Finally
                ' closes the connection either way.
                Dim trans As SqlTransaction = sqlconn.BeginTransaction
                Try
                    Dim cmd As SqlCommand = sqlconn.CreateCommand
                    cmd.Transaction = trans
                    cmd.CommandText = "[AM03_SAVE]"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    cmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
                    cmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
                    ' An empty install date is sent as DBNull so the column receives NULL. The buy
                    ' and expire dates are converted unconditionally, and of those two only the
                    ' buy date is required by checkData.
                    If tbxInstallDate.Text = "" Then
                        cmd.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("@P_INSTALL_DATE", g.dateConvert(tbxInstallDate.Text))
                    End If
                    ' Life and prices are bound as the raw text typed in the boxes, so turning
                    ' them into the procedure's parameter types happens on the server.
                    cmd.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
                    cmd.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text)
                    cmd.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text)
                    ' Each radio group sends the Value of its selected item rather than its index.
                    cmd.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
                    ' IIf turns an empty rate or scrap value into DBNull. IIf evaluates both of
                    ' its arguments, which has no side effect here. The MySQL branch does the same
                    ' with If blocks.
                    cmd.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
                    cmd.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
                    cmd.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
                    cmd.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
                    cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    cmd.ExecuteNonQuery()
                    trans.Commit()
                    success = True
                Catch ex As Exception
                    trans.Rollback()
                    success = False
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
                '-------------------------------------------------------------------------------------------------------------------------------------
            Else
                '-------------------------------------------------------------------------------------------------------------------------------------
                mysqlconn.Open()
                ' The MySQL save mirrors the SQL Server one, with ?-prefixed names and the same
                ' transaction handling.
                Dim trans As MySqlTransaction = mysqlconn.BeginTransaction
                Try
                    Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                    cmd.Transaction = trans
                    cmd.CommandText = "AM03_SAVE"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                    cmd.Parameters.AddWithValue("?P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
                    cmd.Parameters.AddWithValue("?P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
                    If tbxInstallDate.Text = "" Then
                        cmd.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("?P_INSTALL_DATE", g.dateConvert(tbxInstallDate.Text))
                    End If
                    cmd.Parameters.AddWithValue("?P_LIFE", tbxLife.Text)
                    cmd.Parameters.AddWithValue("?P_BUY_PRICE", tbxBuyPrice.Text)
                    cmd.Parameters.AddWithValue("?P_CAL_PRICE", tbxCalcPrice.Text)
                    cmd.Parameters.AddWithValue("?P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
                    If tbxDepreRate.Text = "" Then
                        cmd.Parameters.AddWithValue("?P_DEPRE_RATE", DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("?P_DEPRE_RATE", tbxDepreRate.Text)
                    End If
                    cmd.Parameters.AddWithValue("?P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
                    If tbxScrapValue.Text = "" Then
                        cmd.Parameters.AddWithValue("?P_SCRAP_VALUE", DBNull.Value)
                    Else
                        cmd.Parameters.AddWithValue("?P_SCRAP_VALUE", tbxScrapValue.Text)
                    End If
                    cmd.Parameters.AddWithValue("?P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
                    cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    cmd.ExecuteNonQuery()
                    trans.Commit()
                    success = True
                Catch ex As Exception
                    trans.Rollback()
                    success = False
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
                '-------------------------------------------------------------------------------------------------------------------------------------
            End If
            '-----------------------------------------------------------------------------------------------------------------------------
            If success Then
                ' Only a message follows a successful save. The form is not reloaded, so it keeps
                ' showing what the user typed.
                g.sendOK("บันทึกข้อมูลเรียบร้อย")
            End If
            '-----------------------------------------------------------------------------------------------------------------------------
        End If
    End Sub
    '##########################################################################################################################################
    '	checkData
    '##########################################################################################################################################
    Private Function checkData() As Boolean
        ' The checks run in a fixed order (asset code, buy date, buy price, then scrap value) and
        ' stop at the first empty one, which receives focus after the error. Only emptiness is
        ' tested, and no other field is checked here.
        If tbxAssetCode.Text = "" Then
            g.sendError("กรุณากรอกรหัสทรัพย์สิน")
            tbxAssetCode.Focus()
            Return False
        ElseIf tbxBuyDate.Text = "" Then
            g.sendError("กรุณากรอกวันที่ซื้อทรัพย์สิน")
            tbxBuyDate.Focus()
            Return False
        ElseIf tbxBuyPrice.Text = "" Then
            g.sendError("กรุณากรอกราคาซื้อทรัพย์สิน")
            tbxBuyPrice.Focus()
            Return False
        ElseIf tbxScrapValue.Text = "" Then
            g.sendError("กรุณากรอกราคาซากของทรัพย์สิน")
            tbxScrapValue.Focus()
            Return False

        End If
        Return True
    End Function

    Private Sub rdoDepreType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoDepreType.SelectedIndexChanged
        ' A rate is computed only when a life is entered and an item is selected; otherwise the
        ' rate box is emptied. The life text goes through CInt, and N2 formats the result with two
        ' decimals and group separators, so 20 shows as 20.00.
        If tbxLife.Text <> "" And rdoDepreType.SelectedIndex > -1 Then
            tbxDepreRate.Text = p.getDepreRate(rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value.ToString, CInt(tbxLife.Text)).ToString("N2")
        Else
            tbxDepreRate.Text = ""
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Acts only when the grid has rows and exactly one row is selected; otherwise every detail
        ' box keeps its previous value.
        If Me.GridView1.RowCount > 0 And Me.GridView1.SelectedRowsCount = 1 Then
            enableDepreHistory()


            '--------------------------------------------------------------------------------------------------
            Dim number As String = Me.GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString
            ' The focused year is looked up in depreHistTable with a DataTable.Select filter that
            ' quotes the year as text, which the filter converts to the column's type. Exactly one
            ' match fills the boxes; no match or several matches blank them all.
            Dim drp As DataRow() = depreHistTable.Select("DEPRE_YEAR = '" & number & "'", "")
            If drp.Length = 1 Then
                Me.tbxJanDepre.Text = drp(0)("JAN_DEPRE").ToString
                Me.tbxFebDepre.Text = drp(0)("FEB_DEPRE").ToString
                Me.tbxMarDepre.Text = drp(0)("MAR_DEPRE").ToString
                Me.tbxAprDepre.Text = drp(0)("APR_DEPRE").ToString
                Me.tbxMayDepre.Text = drp(0)("MAY_DEPRE").ToString
                Me.tbxJunDepre.Text = drp(0)("JUN_DEPRE").ToString
                Me.tbxJulDepre.Text = drp(0)("JUL_DEPRE").ToString
                Me.tbxAugDepre.Text = drp(0)("AUG_DEPRE").ToString
                Me.tbxSepDepre.Text = drp(0)("SEP_DEPRE").ToString
                Me.tbxOctDepre.Text = drp(0)("OCT_DEPRE").ToString
                Me.tbxNovDepre.Text = drp(0)("NOV_DEPRE").ToString
                Me.tbxDecDepre.Text = drp(0)("DEC_DEPRE").ToString
                ' The year total is shown as loaded and is not recomputed from the twelve monthly
                ' boxes above.
                Me.tbxAllDepre.Text = drp(0)("ALL_DEPRE").ToString
                ''-----------------------------------------------------------------------------------------------------------------------------
                Me.tbxBOYAMT.Text = drp(0)("BOY_AMOUNT").ToString
                Me.tbxEOYAMT.Text = drp(0)("EOY_AMOUNT").ToString
                ''-----------------------------------------------------------------------------------------------------------------------------
            Else
                Me.tbxJanDepre.Text = ""
                Me.tbxFebDepre.Text = ""
                Me.tbxMarDepre.Text = ""
                Me.tbxAprDepre.Text = ""
                Me.tbxMayDepre.Text = ""
                Me.tbxJulDepre.Text = ""
                Me.tbxJunDepre.Text = ""
                Me.tbxAugDepre.Text = ""
                Me.tbxSepDepre.Text = ""
                Me.tbxOctDepre.Text = ""
                Me.tbxNovDepre.Text = ""
                Me.tbxDecDepre.Text = ""
                Me.tbxAllDepre.Text = ""
                ''-----------------------------------------------------------------------------------------------------------------------------
                Me.tbxBOYAMT.Text = ""
                Me.tbxEOYAMT.Text = ""
                ''-----------------------------------------------------------------------------------------------------------------------------
            End If
            lockDepre()
            '--- ยอดสะสม

            Dim number2 As Decimal = 0
            ' The accumulated value sums ALL_DEPRE over every row in the table, covering all of
            ' the asset's years rather than only those up to the focused one, so it is the same
            ' whichever row is focused. Each value is converted from text to Decimal as it is
            ' added.
            For i As Integer = 0 To depreHistTable.Rows.Count - 1
                number2 += depreHistTable.Rows(i).Item("ALL_DEPRE").ToString
            Next
            ' With years of 1,000.00 and 1,500.00 this shows 2,500.00. The remaining value below
            ' subtracts it from tbxNetCalcPrice, both parsed back from formatted text by CDec, so
            ' a net price of 10,000.00 leaves 7,500.00.
            tbxAccDepreValue.Text = CStr(number2.ToString("N2"))

            '--------------------------------------------------------------------------------------------------
            tbxAssetLeftValue.Text = CStr((CDec(tbxNetCalcPrice.Text) - CDec(tbxAccDepreValue.Text)).ToString("N2"))



        End If

    End Sub


End Class
