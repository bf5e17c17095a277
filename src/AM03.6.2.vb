' Keeps an asset's yearly depreciation history in step between the form and the database. The
' in-memory table depreHistTable is the shared state: the BOY and EOY Leave handlers check an
' edited amount for the focused grid year and write it into the matching row. saveDepreHistory
' later reads every row of that table, plus tbxAssetCode and tbxAccDepreValue, and writes them in
' one transaction to SQL Server or MySQL. Edits therefore reach the database only when
' btnHistorySave is clicked after the Leave handlers have run. On a successful save the form
' reloads through getAssetDepreInfo.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler and the three month handlers below behave the same way: calAllDepre runs with
    ''' the box just left, but only when that box holds more than whitespace, so clearing a month
    ''' box does not trigger a recalculation.
    ''' </summary>
    Private Sub tbxSepDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxSepDepre.Leave
        If tbxSepDepre.Text.Trim <> "" Then
            calAllDepre(tbxSepDepre)
        End If
    End Sub

    Private Sub tbxOctDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxOctDepre.Leave
        If tbxOctDepre.Text.Trim <> "" Then
            calAllDepre(tbxOctDepre)
        End If
    End Sub

    Private Sub tbxNovDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxNovDepre.Leave
        If tbxNovDepre.Text.Trim <> "" Then
            calAllDepre(tbxNovDepre)
        End If
    End Sub

    Private Sub tbxDecDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxDecDepre.Leave
        If tbxDecDepre.Text.Trim <> "" Then
            calAllDepre(tbxDecDepre)
        End If
    End Sub

    ''' <summary>
    ''' Writes every depreHistTable row for the asset in tbxAssetCode inside one transaction, then
    ''' writes the accumulated total once. If any statement throws, the catch rolls back everything
    ''' already sent in this call, passes the message to g.sendError and leaves saveComplete False.
    ''' Only a commit leads to the success message and the reload at the end.
    ''' </summary>
    Private Sub saveDepreHistory()
        Dim saveComplete As Boolean = False
        ' This is an exact string match, so any other setting value, including an empty one, sends
        ' the save down the MySQL branch.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim sqltrans As SqlTransaction = sqlconn.BeginTransaction
            Try

                ' When the table has no rows the loop is skipped entirely, and the transaction
                ' then commits only the DEPRE_TOTAL update.
                For i As Integer = 0 To depreHistTable.Rows.Count - 1
                    Dim sqlcom As SqlCommand
                    sqlcom = sqlconn.CreateCommand
                    sqlcom.Transaction = sqltrans

                    ' Rows are matched on the asset code from the text box plus the row's year. If
                    ' a year has no stored row, the update affects nothing, and since the affected
                    ' count is not checked, no error follows.
                    sqlcom.CommandText = "UPDATE ASSET_DEPRE_HISTORY " & _
                                             "SET JAN_DEPRE = @P_JAN_DEPRE " & _
                                             " , FEB_DEPRE = @P_FEB_DEPRE " & _
                                             " , MAR_DEPRE = @P_MAR_DEPRE " & _
                                             " , APR_DEPRE = @P_APR_DEPRE " & _
                                             " , MAY_DEPRE = @P_MAY_DEPRE " & _
                                             " , JUN_DEPRE = @P_JUN_DEPRE " & _
                                             " , JUL_DEPRE = @P_JUL_DEPRE " & _
                                             " , AUG_DEPRE = @P_AUG_DEPRE " & _
                                             " , SEP_DEPRE = @P_SEP_DEPRE " & _
                                             " , OCT_DEPRE = @P_OCT_DEPRE " & _
                                             " , NOV_DEPRE = @P_NOV_DEPRE " & _
                                             " , DEC_DEPRE = @P_DEC_DEPRE " & _
                                             " , ALL_DEPRE = @P_ALL_DEPRE " & _
                                             " , USER_ID = @P_USER_ID " & _
                                             " , UPDATE_TIME = GETDATE() " & _
                                             " WHERE ASSET_CODE = @P_ASSET_CODE " & _
                                             " AND DEPRE_YEAR = @P_DEPRE_YEAR"
                    ' Display values may carry thousands separators, so the commas are stripped
                    ' before binding; for example "12,500.75" is bound as "12500.75". The values
                    ' are sent as strings, and the server converts them to the column type.
                    sqlcom.Parameters.AddWithValue("@P_JAN_DEPRE", depreHistTable.Rows(i)("JAN_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_FEB_DEPRE", depreHistTable.Rows(i)("FEB_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_MAR_DEPRE", depreHistTable.Rows(i)("MAR_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_APR_DEPRE", depreHistTable.Rows(i)("APR_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_MAY_DEPRE", depreHistTable.Rows(i)("MAY_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_JUN_DEPRE", depreHistTable.Rows(i)("JUN_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_JUL_DEPRE", depreHistTable.Rows(i)("JUL_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_AUG_DEPRE", depreHistTable.Rows(i)("AUG_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_SEP_DEPRE", depreHistTable.Rows(i)("SEP_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_OCT_DEPRE", depreHistTable.Rows(i)("OCT_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_NOV_DEPRE", depreHistTable.Rows(i)("NOV_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_DEC_DEPRE", depreHistTable.Rows(i)("DEC_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_ALL_DEPRE", depreHistTable.Rows(i)("ALL_DEPRE").ToString.Replace(",", ""))
                    sqlcom.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    ' Here the year is bound as its string form, while the ASSET_DEPRE_INFO_2
                    ' update further down binds it as an Integer.
                    sqlcom.Parameters.AddWithValue("@P_DEPRE_YEAR", depreHistTable.Rows(i)("DEPRE_YEAR").ToString)
                    ' The user comes from the saved login setting, and UPDATE_TIME is taken from
                    ' the server clock by GETDATE() rather than from the client.
                    sqlcom.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    sqlcom.ExecuteNonQuery()

                    '''''=================================================================================
                    '''''ปรับสถานะ
                    If CDbl(tbxAssetLeftValue.Text) = IIf(rdoScrapFlag.SelectedIndex = 0, CDbl(tbxScrapValue.Text), 0) Then
                        '''''หมดสภาพ
                        Dim sqlcomCheck As SqlCommand
                        ' The status is decided from the form's remaining value and scrap value,
                        ' not from row i, so every pass of the loop writes the same status.
                        ' The remaining value (net price less depreciation) at the cap sets '4': the
                        ' scrap value when scrap is included (IN), 0 when it is excluded (EX, net =
                        ' price - scrap); any other value sets '0'.
                        sqlcomCheck = sqlconn.CreateCommand
                        sqlcomCheck.Transaction = sqltrans
                        sqlcomCheck.CommandText = "UPDATE ASSET_ITEM SET STATUS = '4' WHERE ASSET_CODE = @P_ASSET_CODE"
                        sqlcomCheck.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                        sqlcomCheck.ExecuteNonQuery()
                    Else
                        '''''ใช้งานได้
                        Dim sqlcomCheck As SqlCommand
                        sqlcomCheck = sqlconn.CreateCommand
                        sqlcomCheck.Transaction = sqltrans
                        sqlcomCheck.CommandText = "UPDATE ASSET_ITEM SET STATUS = '0' WHERE ASSET_CODE = @P_ASSET_CODE"
                        sqlcomCheck.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                        sqlcomCheck.ExecuteNonQuery()
                    End If
                    '''''=================================================================================

                    '''''=================================================================================
                    '''''ใส่ยอดยกมาและยอดคงเหลือด้วย
                    Dim sqlcomDepre2 As SqlCommand
                    ' For the same asset and year, this stores the brought-forward (BOY) and
                    ' remaining (EOY) amounts in ASSET_DEPRE_INFO_2. ALL_DEPRE is written again
                    ' here with the same comma-stripped value as in the history update above.
                    sqlcomDepre2 = sqlconn.CreateCommand
                    sqlcomDepre2.Transaction = sqltrans
                    sqlcomDepre2.CommandText = "UPDATE ASSET_DEPRE_INFO_2 SET BOY_AMOUNT = @P_BOY_AMOUNT " & _
                                               " , EOY_AMOUNT = @P_EOY_AMOUNT " & _
                                               " , ALL_DEPRE = @P_ALL_DEPRE " & _
                                               " WHERE ASSET_CODE = @P_ASSET_CODE AND DEPRE_YEAR = @P_DEPRE_YEAR"

                    sqlcomDepre2.Parameters.AddWithValue("@P_BOY_AMOUNT", depreHistTable.Rows(i)("BOY_AMOUNT").ToString.Replace(",", ""))
                    sqlcomDepre2.Parameters.AddWithValue("@P_EOY_AMOUNT", depreHistTable.Rows(i)("EOY_AMOUNT").ToString.Replace(",", ""))
                    sqlcomDepre2.Parameters.AddWithValue("@P_ALL_DEPRE", depreHistTable.Rows(i)("ALL_DEPRE").ToString.Replace(",", ""))
                    sqlcomDepre2.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    ' CInt throws on a year that is not numeric, and that exception lands in the
                    ' catch, which rolls back the whole save.
                    sqlcomDepre2.Parameters.AddWithValue("@P_DEPRE_YEAR", CInt(depreHistTable.Rows(i)("DEPRE_YEAR").ToString))
                    sqlcomDepre2.ExecuteNonQuery()
                    '''''=================================================================================
                Next

                ' The accumulated total is taken from the form text box and not summed from the
                ' rows. It runs once after the loop, so it is part of the same commit or rollback.
                Dim sqlcomUpAccDepre As SqlCommand
                sqlcomUpAccDepre = sqlconn.CreateCommand
                sqlcomUpAccDepre.Transaction = sqltrans
                sqlcomUpAccDepre.CommandText = "UPDATE ASSET_DEPRE_INFO SET DEPRE_TOTAL = @P_DEPRE_TOTAL " & _
                                  "WHERE ASSET_CODE = @P_ASSET_CODE"
                sqlcomUpAccDepre.Parameters.AddWithValue("@P_DEPRE_TOTAL", tbxAccDepreValue.Text.Replace(",", ""))
                sqlcomUpAccDepre.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                sqlcomUpAccDepre.ExecuteNonQuery()

                ' Commit is reached only after every history, status and total update has
                ' succeeded, so a failure partway through leaves the database as it was before the
                ' call.
                sqltrans.Commit()
                saveComplete = True
            Catch ex As Exception
                sqltrans.Rollback()
                saveComplete = False
                g.sendError(ex.Message)
            End Try
            ' Close runs after both commit and rollback, so the shared connection is closed again
            ' before the next save opens it.
            sqlconn.Close()
        Else
            ' This branch mirrors the SQL Server flow with MySqlClient types. It uses ?-prefixed
            ' parameter names, takes the timestamp from NOW(), and follows the same commit,
            ' rollback and close pattern.
            mysqlconn.Open()
            Dim mysqltrans As MySqlTransaction = mysqlconn.BeginTransaction
            Try

                For i As Integer = 0 To depreHistTable.Rows.Count - 1
                    Dim mysqlcom As MySqlCommand
                    mysqlcom = mysqlconn.CreateCommand
                    mysqlcom.Transaction = mysqltrans

                    mysqlcom.CommandText = "UPDATE ASSET_DEPRE_HISTORY " & _
                                             "SET JAN_DEPRE = ?P_JAN_DEPRE " & _
                                             " , FEB_DEPRE = ?P_FEB_DEPRE " & _
                                             " , MAR_DEPRE = ?P_MAR_DEPRE " & _
                                             " , APR_DEPRE = ?P_APR_DEPRE " & _
                                             " , MAY_DEPRE = ?P_MAY_DEPRE " & _
                                             " , JUN_DEPRE = ?P_JUN_DEPRE " & _
                                             " , JUL_DEPRE = ?P_JUL_DEPRE " & _
                                             " , AUG_DEPRE = ?P_AUG_DEPRE " & _
                                             " , SEP_DEPRE = ?P_SEP_DEPRE " & _
                                             " , OCT_DEPRE = ?P_OCT_DEPRE " & _
                                             " , NOV_DEPRE = ?P_NOV_DEPRE " & _
                                             " , DEC_DEPRE = ?P_DEC_DEPRE " & _
                                             " , ALL_DEPRE = ?P_ALL_DEPRE " & _
                                             " , USER_ID = ?P_USER_ID " & _
                                             " , UPDATE_TIME = NOW() " & _
                                             " WHERE ASSET_CODE = ?P_ASSET_CODE " & _
                                             " AND DEPRE_YEAR = ?P_DEPRE_YEAR"
                    ' Commas are stripped here as well, so a formatted "1,000.00" is bound as
                    ' "1000.00".
                    mysqlcom.Parameters.AddWithValue("?P_JAN_DEPRE", depreHistTable.Rows(i)("JAN_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_FEB_DEPRE", depreHistTable.Rows(i)("FEB_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_MAR_DEPRE", depreHistTable.Rows(i)("MAR_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_APR_DEPRE", depreHistTable.Rows(i)("APR_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_MAY_DEPRE", depreHistTable.Rows(i)("MAY_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_JUN_DEPRE", depreHistTable.Rows(i)("JUN_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_JUL_DEPRE", depreHistTable.Rows(i)("JUL_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_AUG_DEPRE", depreHistTable.Rows(i)("AUG_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_SEP_DEPRE", depreHistTable.Rows(i)("SEP_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_OCT_DEPRE", depreHistTable.Rows(i)("OCT_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_NOV_DEPRE", depreHistTable.Rows(i)("NOV_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_DEC_DEPRE", depreHistTable.Rows(i)("DEC_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_ALL_DEPRE", depreHistTable.Rows(i)("ALL_DEPRE").ToString.Replace(",", ""))
                    mysqlcom.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                    mysqlcom.Parameters.AddWithValue("?P_DEPRE_YEAR", depreHistTable.Rows(i)("DEPRE_YEAR").ToString)
                    mysqlcom.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    mysqlcom.ExecuteNonQuery()

                    '''''=================================================================================
                    '''''ปรับสถานะ
                    If CDbl(tbxAssetLeftValue.Text) = IIf(rdoScrapFlag.SelectedIndex = 0, CDbl(tbxScrapValue.Text), 0) Then
                        '''''หมดสภาพ
                        Dim mysqlcomCheck As MySqlCommand
                        ' The same status rule as in the SQL Server branch applies here: the
                        ' status depends only on the form's remaining and scrap values, so every
                        ' loop pass writes the same status.
                        mysqlcomCheck = mysqlconn.CreateCommand
                        mysqlcomCheck.Transaction = mysqltrans
                        mysqlcomCheck.CommandText = "UPDATE ASSET_ITEM SET STATUS = '4' WHERE ASSET_CODE = ?P_ASSET_CODE"
                        mysqlcomCheck.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                        mysqlcomCheck.ExecuteNonQuery()
                    Else
                        '''''ใช้งานได้
                        Dim mysqlcomCheck As MySqlCommand
                        mysqlcomCheck = mysqlconn.CreateCommand
                        mysqlcomCheck.Transaction = mysqltrans
                        mysqlcomCheck.CommandText = "UPDATE ASSET_ITEM SET STATUS = '0' WHERE ASSET_CODE = ?P_ASSET_CODE"
                        mysqlcomCheck.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                        mysqlcomCheck.ExecuteNonQuery()
                    End If
                    '''''=================================================================================

                Next

                Dim mysqlcomUpAccDepre As MySqlCommand
                mysqlcomUpAccDepre = mysqlconn.CreateCommand
                mysqlcomUpAccDepre.Transaction = mysqltrans
                mysqlcomUpAccDepre.CommandText = "UPDATE ASSET_DEPRE_INFO SET DEPRE_TOTAL = ?P_DEPRE_TOTAL " & _
                                  "WHERE ASSET_CODE = ?P_ASSET_CODE"
                ' As in the SQL Server branch, the accumulated total comes from tbxAccDepreValue
                ' with its commas removed, and it is written once after the loop.
                mysqlcomUpAccDepre.Parameters.AddWithValue("?P_DEPRE_TOTAL", tbxAccDepreValue.Text.Replace(",", ""))
                mysqlcomUpAccDepre.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                mysqlcomUpAccDepre.ExecuteNonQuery()

                mysqltrans.Commit()
                saveComplete = True
            Catch ex As Exception
                mysqltrans.Rollback()
                saveComplete = False
                g.sendError(ex.Message)
            End Try
            mysqlconn.Close()
        End If

        ' On failure nothing is reloaded, so the edited values stay in depreHistTable. On success
        ' the form is refilled for the same asset code.
        If saveComplete Then
            g.sendOK("บันทึกข้อมูลเรียบร้อย")
            getAssetDepreInfo(tbxAssetCode.Text)
        End If
    End Sub

    Private Sub btnHistorySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistorySave.Click
        ' When the asset code is blank or only whitespace, the save is skipped with no message.
        If tbxAssetCode.Text.Trim <> "" Then
            saveDepreHistory()
        End If
    End Sub

    ''' <summary>
    ''' Checks a new brought-forward amount for the year focused in GridView1. The checks run in
    ''' order: an unchanged value exits at once; then the amount must not exceed tbxCalcPrice, must
    ''' not be below tbxAllDepre, and must leave at least tbxScrapValue after subtracting that
    ''' year's depreciation. Example with price 10000, depreciation 2000 and scrap 1: 2500 passes
    ''' because 2500 - 2000 = 500, which is at least 1, but 2000.50 fails because 0.50 is less than
    ''' 1. A rejected value restores beforeData and puts focus back on the box.
    ''' </summary>
    Private Sub tbxBOYAMT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxBOYAMT.Leave
        Dim rowTarget() As DataRow
        Dim beforeData As Decimal = 0.0
        ' The filter is built by wrapping the focused year in quotes. beforeData stays 0 unless
        ' exactly one row matches that year.
        rowTarget = depreHistTable.Select("DEPRE_YEAR = '" & GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString & "'", "")
        If rowTarget.Length = 1 Then
            beforeData = CDec(rowTarget(0)("BOY_AMOUNT").ToString)
        End If

        If tbxBOYAMT.Text.Trim <> "" Then
            If CDec(tbxBOYAMT.Text) = beforeData Then
                Exit Sub
            ElseIf CDec(tbxBOYAMT.Text) > CDec(tbxCalcPrice.Text) Then
                g.sendError("ต้องกรอกยอดยกมาให้น้อยกว่าราคาที่ซื้อเท่านั้น")
                ' The Decimal is assigned straight to Text through VB's implicit conversion, so
                ' the box shows the unformatted stored amount.
                tbxBOYAMT.Text = beforeData
                tbxBOYAMT.Focus()
                Exit Sub
            ElseIf CDec(tbxBOYAMT.Text) < CDec(tbxAllDepre.Text) Then
                g.sendError("ต้องกรอกยอดยกมาให้มากกว่ายอดค่าเสื่อมในปีเท่านั้น")
                tbxBOYAMT.Text = beforeData
                tbxBOYAMT.Focus()
                Exit Sub
            ElseIf (CDec(tbxBOYAMT.Text) - CDec(tbxAllDepre.Text)) < CDec(tbxScrapValue.Text) Then
                g.sendError("ไม่สามารถกรอกได้เนื่องจากยอดยกมาที่กรอกเมื่อหักค่าเสื่อมในปีนี้แล้วมีผลทำให้ยอดคงเหลือปีนี้น้อยกว่าราคาซาก")
                tbxBOYAMT.Text = beforeData
                tbxBOYAMT.Focus()
                Exit Sub
            Else
                ' Only the in-memory row changes here; the database is updated later, when
                ' saveDepreHistory runs.
                rowTarget(0)("BOY_AMOUNT") = CDec(tbxBOYAMT.Text.Trim)
                ' Answering Yes recalculates the year-end amount for the focused year only, and no
                ' other year is touched. Answering No leaves EOY_AMOUNT as it was.
                If g.sendYesNo("ต้องการให้โปรแกรมคำนวณยอดคงเหลือสิ้นปีให้โดยอัตโนมัติหรือไม่?" & vbNewLine & vbNewLine & _
                               "(หากเลือก Yes ระบบจะคำนวณให้เฉพาะยอดคงเหลือในปีปัจจุบันเท่านั้น" & vbNewLine & _
                               " ระบบจะไม่คำนวณปีอื่นๆให้เนื่องจากป้องกันความผิดพลาดในการบันทึกข้อมูล" & vbNewLine & _
                               " หลังจากแก้ไขแล้ว ผู้ใช้ควรตรวจสอบในปีอื่นๆเพื่อความถูกต้องอีกครั้ง)") = Windows.Forms.DialogResult.Yes Then
                    ' The end-of-year amount is the brought-forward amount minus the year's
                    ' depreciation; for example 2500 - 2000 gives 500. The result is written both
                    ' to the box and to the row.
                    Dim calValue As Decimal = CDec(tbxBOYAMT.Text) - CDec(tbxAllDepre.Text)
                    tbxEOYAMT.Text = calValue.ToString
                    rowTarget(0)("EOY_AMOUNT") = CDec(tbxEOYAMT.Text.Trim)
                End If
            End If
        Else
            ' A blank entry is not treated as zero; the previously stored brought-forward amount
            ' is put back instead.
            tbxBOYAMT.Text = beforeData.ToString
        End If

    End Sub

    ''' <summary>
    ''' Checks a new end-of-year amount for the focused year. It finds the newest and oldest years
    ''' by sorting the table by DEPRE_YEAR in descending order; if the table is empty, both stay 0.
    ''' Negative amounts are always rejected. For a year later than the oldest one, the amount must
    ''' not exceed that year's brought-forward amount in tbxBOYAMT. For the oldest year, it must
    ''' instead not exceed tbxCalcPrice. An accepted value is written into the matching
    ''' depreHistTable row.
    ''' </summary>
    Private Sub tbxEOYAMT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxEOYAMT.Leave
        Dim rowTarget() As DataRow
        Dim beforeData As Decimal = 0.0
        rowTarget = depreHistTable.Select("DEPRE_YEAR = '" & GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString & "'", "")
        If rowTarget.Length = 1 Then
            beforeData = CDec(rowTarget(0)("EOY_AMOUNT").ToString)
        End If


        If tbxEOYAMT.Text.Trim <> "" Then

            ' After a descending sort, the first row holds the newest year and the last row the
            ' oldest; with years 2019 to 2022 these are 2022 and 2019.
            Dim yearSorted() As DataRow = depreHistTable.Select("", "DEPRE_YEAR DESC")
            Dim newestYear As Integer
            Dim oldestYear As Integer
            If yearSorted.Length > 0 Then
                newestYear = CInt(yearSorted(0)("DEPRE_YEAR").ToString)
                oldestYear = CInt(yearSorted(yearSorted.Length - 1)("DEPRE_YEAR").ToString)
            End If

            If CDec(tbxEOYAMT.Text) < 0 Then
                g.sendError("ยอดคงเหลือในปีต้องไม่ตำกว่า 0")
                tbxEOYAMT.Text = beforeData
                tbxEOYAMT.Focus()
                Exit Sub
            Else
                ' With years 2019 to 2022, editing 2020 compares against tbxBOYAMT, while editing
                ' 2019 falls through to the comparison with the purchase price below.
                If CInt(GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString) > oldestYear Then
                    If CDec(tbxEOYAMT.Text) > CDec(tbxBOYAMT.Text) Then
                        g.sendError("ต้องกรอกยอดคงเหลือให้น้อยกว่าเหรือเท่ากับยอดยกมาเท่านั้น")
                        tbxEOYAMT.Text = beforeData
                        tbxEOYAMT.Focus()
                        Exit Sub
                    End If

                    If CInt(GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString) = newestYear Then
                        ' The pattern "#,#00.00" forces two decimals and at least two integer
                        ' digits, so 1234.5 shows as "1,234.50" and 5 shows as "05.00".
                        tbxAllDepre.Text = CDec(tbxEOYAMT.Text.Trim).ToString("#,#00.00")
                    End If
                    rowTarget(0)("EOY_AMOUNT") = CDec(tbxEOYAMT.Text.Trim)
                ElseIf CDec(tbxEOYAMT.Text) > CDec(tbxCalcPrice.Text) Then
                    g.sendError("ต้องกรอกยอดคงเหลือให้น้อยกว่าราคาที่ซื้อเท่านั้น")
                    tbxEOYAMT.Text = beforeData
                    tbxEOYAMT.Focus()
                    Exit Sub
                Else
                    rowTarget(0)("EOY_AMOUNT") = CDec(tbxEOYAMT.Text.Trim)
                End If
            End If
        Else
            ' As with the brought-forward box, clearing this box restores the stored amount
            ' instead of saving zero.
            tbxEOYAMT.Text = beforeData.ToString
        End If
    End Sub
End Class
