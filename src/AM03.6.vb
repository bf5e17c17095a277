' Handles the depreciation-history editing on the asset form, using the in-memory table
' depreHistTable, the grid's focused year and a set of amount text boxes. When a monthly
' depreciation box loses focus, that box is handed to calAllDepre. When the beginning-of-year or
' end-of-year amount box loses focus, the entry is checked against the purchase price, the year's
' depreciation and the scrap value, and accepted values are written into the depreHistTable row
' for the focused year. The save button then writes every row of depreHistTable to the database in
' one transaction, using SQL Server or MySQL as chosen by My.Settings.selectedServer. After a
' successful commit it confirms the save and reloads the asset through getAssetDepreInfo.
Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    '//SQL Server
    '//MySQLServer


    Private Sub tbxFebDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxFebDepre.Leave
        ' Every monthly Leave handler follows this pattern: a blank or whitespace-only box is
        ' ignored, and calAllDepre gets the box that just lost focus so it knows which month
        ' changed.
        If tbxFebDepre.Text.Trim <> "" Then
            calAllDepre(tbxFebDepre)
        End If

    End Sub

    Private Sub tbxMarDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxMarDepre.Leave
        If tbxMarDepre.Text.Trim <> "" Then
            calAllDepre(tbxMarDepre)
        End If
    End Sub

    Private Sub tbxAprDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAprDepre.Leave
        If tbxAprDepre.Text.Trim <> "" Then
            calAllDepre(tbxAprDepre)
        End If
    End Sub

    Private Sub tbxMayDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxMayDepre.Leave
        If tbxMayDepre.Text.Trim <> "" Then
            calAllDepre(tbxMayDepre)
        End If

    End Sub

    Private Sub tbxJunDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxJunDepre.Leave
        If tbxJunDepre.Text.Trim <> "" Then
            calAllDepre(tbxJunDepre)
        End If

    End Sub

    Private Sub tbxJulDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxJulDepre.Leave
        If tbxJulDepre.Text.Trim <> "" Then
            calAllDepre(tbxJulDepre)
        End If

    End Sub

    Private Sub tbxAugDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAugDepre.Leave
        If tbxAugDepre.Text.Trim <> "" Then
            calAllDepre(tbxAugDepre)
        End If

    End Sub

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
    ''' Writes the edited history for the asset in tbxAssetCode to the database. One UPDATE on
    ''' ASSET_DEPRE_HISTORY runs per depreHistTable row, followed by the asset-status update, and
    ''' the asset's depreciation total is written last, all inside one transaction. DONE becomes
    ''' True only after Commit, so the confirmation message and the reload run only when every
    ''' command succeeded.
    ''' </summary>
    Private Sub saveDepreHistory()
        Dim DONE As Boolean = False
        ' The only test is for the exact text "SQL Server". Any other setting value, including an
        ' empty one, takes the MySQL branch.
        If (My.Settings.selectedServer = "SQL Server") Then
            sqlconn.Open()
            ' Every command created below must have its Transaction set to trans. SqlClient
            ' rejects commands on a connection with a pending transaction unless they are enlisted
            ' in it.
            Dim trans As System.Data.SqlClient.SqlTransaction = sqlconn.BeginTransaction
            Try
                ' With an empty depreHistTable the loop body never runs, and only the
                ' ASSET_DEPRE_INFO total update is issued before the commit.
                For row As Integer = 0 To depreHistTable.Rows.Count - 1
                    Dim UPDATE_DEPRE_HISTORY_CMD As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
                    UPDATE_DEPRE_HISTORY_CMD.Transaction = trans
                    ' Each row is matched on asset code and year. A year that has no record in
                    ' ASSET_DEPRE_HISTORY updates nothing, and no error is raised because the
                    ' affected-row count from ExecuteNonQuery is not checked.
                    UPDATE_DEPRE_HISTORY_CMD.CommandText = "UPDATE ASSET_DEPRE_HISTORY " + _
                    "SET JAN_DEPRE = @P_JAN_DEPRE  , FEB_DEPRE = @P_FEB_DEPRE  , MAR_DEPRE = @P_MAR_DEPRE  , APR_DEPRE = @P_APR_DEPRE  " + _
                    ", MAY_DEPRE = @P_MAY_DEPRE  , JUN_DEPRE = @P_JUN_DEPRE  , JUL_DEPRE = @P_JUL_DEPRE  , AUG_DEPRE = @P_AUG_DEPRE  " + _
                    ", SEP_DEPRE = @P_SEP_DEPRE  , OCT_DEPRE = @P_OCT_DEPRE  , NOV_DEPRE = @P_NOV_DEPRE  , DEC_DEPRE = @P_DEC_DEPRE  " + _
                    ", ALL_DEPRE = @P_ALL_DEPRE  , USER_ID = @P_USER_ID  , UPDATE_TIME = GETDATE() " + _
                    " WHERE ASSET_CODE = @P_ASSET_CODE " + _
                    " AND DEPRE_YEAR = @P_DEPRE_YEAR"
                    ' The grid values may carry thousands separators, so commas are stripped
                    ' before they are sent; for example "1,234.50" becomes "1234.50". The value is
                    ' still passed as a string, and the server converts it to the column's type.
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_JAN_DEPRE", depreHistTable.Rows(row)("JAN_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_FEB_DEPRE", depreHistTable.Rows(row)("FEB_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_MAR_DEPRE", depreHistTable.Rows(row)("MAR_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_APR_DEPRE", depreHistTable.Rows(row)("APR_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_MAY_DEPRE", depreHistTable.Rows(row)("MAY_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_JUN_DEPRE", depreHistTable.Rows(row)("JUN_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_JUL_DEPRE", depreHistTable.Rows(row)("JUL_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_AUG_DEPRE", depreHistTable.Rows(row)("AUG_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_SEP_DEPRE", depreHistTable.Rows(row)("SEP_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_OCT_DEPRE", depreHistTable.Rows(row)("OCT_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_NOV_DEPRE", depreHistTable.Rows(row)("NOV_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_DEC_DEPRE", depreHistTable.Rows(row)("DEC_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_ALL_DEPRE", depreHistTable.Rows(row)("ALL_DEPRE").ToString.Replace(",", ""))
                    ' The asset code comes from the form rather than the row, so every row in
                    ' depreHistTable is written against the single asset currently shown.
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_DEPRE_YEAR", depreHistTable.Rows(row)("DEPRE_YEAR").ToString)
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    UPDATE_DEPRE_HISTORY_CMD.ExecuteNonQuery()

                    ' The status depends only on the two text boxes and not on the loop row, so
                    ' every iteration writes the same status. Equal remaining and scrap values,
                    ' such as 1.00 and 1.00, give status '4'; anything else gives '0'. If either
                    ' box is not numeric, CDbl throws and the catch rolls back the whole save.
                    If CDbl(tbxAssetLeftValue.Text) = CDbl(tbxScrapValue.Text) Then
                        Dim updateAsset_Item_CMD As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
                        updateAsset_Item_CMD.Transaction = trans
                        updateAsset_Item_CMD.CommandText = "UPDATE ASSET_ITEM SET STATUS = '4' WHERE ASSET_CODE = @P_ASSET_CODE"
                        updateAsset_Item_CMD.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                        updateAsset_Item_CMD.ExecuteNonQuery()
                    Else
                        Dim updateAsset_Item_CMD As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
                        updateAsset_Item_CMD.Transaction = trans
                        updateAsset_Item_CMD.CommandText = "UPDATE ASSET_ITEM SET STATUS = '0' WHERE ASSET_CODE = @P_ASSET_CODE"
                        updateAsset_Item_CMD.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                        updateAsset_Item_CMD.ExecuteNonQuery()
                    End If

                    ' Mirrors the row's beginning-of-year amount, end-of-year amount and yearly
                    ' total into ASSET_DEPRE_INFO_2 for the same asset and year. Here the year is
                    ' passed as an Integer, whereas the history update passes it as a string.
                    Dim updateAsset_Depre_Info_2_CMD As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
                    updateAsset_Depre_Info_2_CMD.Transaction = trans
                    updateAsset_Depre_Info_2_CMD.CommandText = "UPDATE ASSET_DEPRE_INFO_2 SET BOY_AMOUNT = @P_BOY_AMOUNT " + _
                    " , EOY_AMOUNT = @P_EOY_AMOUNT " + _
                    " , ALL_DEPRE = @P_ALL_DEPRE " + _
                    " WHERE ASSET_CODE = @P_ASSET_CODE AND DEPRE_YEAR = @P_DEPRE_YEAR"
                    updateAsset_Depre_Info_2_CMD.Parameters.AddWithValue("@P_BOY_AMOUNT", depreHistTable.Rows(row)("BOY_AMOUNT").ToString.Replace(",", ""))
                    updateAsset_Depre_Info_2_CMD.Parameters.AddWithValue("@P_EOY_AMOUNT", depreHistTable.Rows(row)("EOY_AMOUNT").ToString.Replace(",", ""))
                    updateAsset_Depre_Info_2_CMD.Parameters.AddWithValue("@P_ALL_DEPRE", depreHistTable.Rows(row)("ALL_DEPRE").ToString.Replace(",", ""))
                    updateAsset_Depre_Info_2_CMD.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    updateAsset_Depre_Info_2_CMD.Parameters.AddWithValue("@P_DEPRE_YEAR", CInt(depreHistTable.Rows(row)("DEPRE_YEAR").ToString))
                    updateAsset_Depre_Info_2_CMD.ExecuteNonQuery()
                Next

                ' Runs once, after all rows have been written, and stores the accumulated
                ' depreciation shown on the form, with its commas stripped, as the asset's total.
                Dim updateAsset_Depre_Info_CMD As System.Data.SqlClient.SqlCommand = sqlconn.CreateCommand
                updateAsset_Depre_Info_CMD.Transaction = trans
                updateAsset_Depre_Info_CMD.CommandText = "UPDATE ASSET_DEPRE_INFO SET DEPRE_TOTAL = @P_DEPRE_TOTAL WHERE ASSET_CODE = @P_ASSET_CODE"
                updateAsset_Depre_Info_CMD.Parameters.AddWithValue("@P_DEPRE_TOTAL", tbxAccDepreValue.Text.Replace(",", ""))
                updateAsset_Depre_Info_CMD.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                updateAsset_Depre_Info_CMD.ExecuteNonQuery()

                ' Nothing is visible to other connections until this commit, so a failure in any
                ' row leaves the database exactly as it was before the save.
                trans.Commit()
                DONE = True
            Catch ex As Exception
                trans.Rollback()
                DONE = False
                g.sendError(ex.Message)
            End Try
            ' The catch does not rethrow, so execution always reaches this Close after either
            ' commit or rollback.
            sqlconn.Close()

        Else
            ' The MySQL path uses ?-prefixed parameter names and NOW() in place of GETDATE().
            ' Inside its loop it issues the history and status updates, but it has no
            ' ASSET_DEPRE_INFO_2 command.
            mysqlconn.Open()
            ' As with SQL Server, each command must be bound to trans so that the commit or
            ' rollback covers it.
            Dim trans As MySql.Data.MySqlClient.MySqlTransaction = mysqlconn.BeginTransaction
            Try
                For row As Integer = 0 To depreHistTable.Rows.Count - 1
                    Dim UPDATE_DEPRE_HISTORY_CMD As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                    UPDATE_DEPRE_HISTORY_CMD.Transaction = trans
                    UPDATE_DEPRE_HISTORY_CMD.CommandText = "UPDATE ASSET_DEPRE_HISTORY " + _
                    "SET JAN_DEPRE = ?P_JAN_DEPRE  , FEB_DEPRE = ?P_FEB_DEPRE  , MAR_DEPRE = ?P_MAR_DEPRE  , APR_DEPRE = ?P_APR_DEPRE  " + _
                    ", MAY_DEPRE = ?P_MAY_DEPRE  , JUN_DEPRE = ?P_JUN_DEPRE  , JUL_DEPRE = ?P_JUL_DEPRE  , AUG_DEPRE = ?P_AUG_DEPRE  " + _
                    ", SEP_DEPRE = ?P_SEP_DEPRE  , OCT_DEPRE = ?P_OCT_DEPRE  , NOV_DEPRE = ?P_NOV_DEPRE  , DEC_DEPRE = ?P_DEC_DEPRE  " + _
                    ", ALL_DEPRE = ?P_ALL_DEPRE  , USER_ID = ?P_USER_ID  , UPDATE_TIME = NOW() " + _
                    " WHERE ASSET_CODE = ?P_ASSET_CODE " + _
                    " AND DEPRE_YEAR = ?P_DEPRE_YEAR"
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_JAN_DEPRE", depreHistTable.Rows(row)("JAN_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_FEB_DEPRE", depreHistTable.Rows(row)("FEB_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_MAR_DEPRE", depreHistTable.Rows(row)("MAR_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_APR_DEPRE", depreHistTable.Rows(row)("APR_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_MAY_DEPRE", depreHistTable.Rows(row)("MAY_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_JUN_DEPRE", depreHistTable.Rows(row)("JUN_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_JUL_DEPRE", depreHistTable.Rows(row)("JUL_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_AUG_DEPRE", depreHistTable.Rows(row)("AUG_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_SEP_DEPRE", depreHistTable.Rows(row)("SEP_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_OCT_DEPRE", depreHistTable.Rows(row)("OCT_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_NOV_DEPRE", depreHistTable.Rows(row)("NOV_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_DEC_DEPRE", depreHistTable.Rows(row)("DEC_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_ALL_DEPRE", depreHistTable.Rows(row)("ALL_DEPRE").ToString.Replace(",", ""))
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_DEPRE_YEAR", depreHistTable.Rows(row)("DEPRE_YEAR").ToString)
                    UPDATE_DEPRE_HISTORY_CMD.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    UPDATE_DEPRE_HISTORY_CMD.ExecuteNonQuery()

                    If CDbl(tbxAssetLeftValue.Text) = CDbl(tbxScrapValue.Text) Then
                        Dim updateAsset_Item_CMD As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                        updateAsset_Item_CMD.Transaction = trans
                        updateAsset_Item_CMD.CommandText = "UPDATE ASSET_ITEM SET STATUS = '4' WHERE ASSET_CODE = ?P_ASSET_CODE"
                        updateAsset_Item_CMD.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                        updateAsset_Item_CMD.ExecuteNonQuery()
                    Else
                        Dim updateAsset_Item_CMD As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                        updateAsset_Item_CMD.Transaction = trans
                        updateAsset_Item_CMD.CommandText = "UPDATE ASSET_ITEM SET STATUS = '0' WHERE ASSET_CODE = ?P_ASSET_CODE"
                        updateAsset_Item_CMD.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                        updateAsset_Item_CMD.ExecuteNonQuery()
                    End If
                Next
                Dim updateAsset_Depre_Info_CMD As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                updateAsset_Depre_Info_CMD.Transaction = trans
                updateAsset_Depre_Info_CMD.CommandText = "UPDATE ASSET_DEPRE_INFO SET DEPRE_TOTAL = ?P_DEPRE_TOTAL WHERE ASSET_CODE = ?P_ASSET_CODE"
                updateAsset_Depre_Info_CMD.Parameters.AddWithValue("?P_DEPRE_TOTAL", tbxAccDepreValue.Text.Replace(",", ""))
                updateAsset_Depre_Info_CMD.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                updateAsset_Depre_Info_CMD.ExecuteNonQuery()

                trans.Commit()
                DONE = True
            Catch ex As Exception
                trans.Rollback()
                DONE = False
                g.sendError(ex.Message)
            End Try
            mysqlconn.Close()

        End If

        ' Reloading from the database after a successful save replaces the edited grid and text
        ' boxes with the stored values.
        If DONE = True Then
            g.sendOK("บันทึกข้อมูลเรียบร้อย")
            getAssetDepreInfo(tbxAssetCode.Text)
        End If
    End Sub


    ''' <summary>
    ''' Saving is skipped when no asset code is entered, because every UPDATE is keyed on that code.
    ''' </summary>
    Private Sub btnHistorySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHistorySave.Click
        If tbxAssetCode.Text.Trim <> "" Then
            saveDepreHistory()
        End If
    End Sub

    ''' <summary>
    ''' Validates a new beginning-of-year amount for the year focused in GridView1. If the text is
    ''' blank or a check fails, the box is reset to the value already stored in depreHistTable. An
    ''' accepted value is written into the table row and is only persisted later by the save button.
    ''' </summary>
    Private Sub tbxBOYAMT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxBOYAMT.Leave
        Dim oldValue As Decimal = 0
        ' The filter quotes the focused row's year as text. Exactly one matching row is expected,
        ' and it is the row the accepted value is written back to below.
        Dim result As DataRow() = depreHistTable.Select("DEPRE_YEAR = '" & GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString & "'", "")
        If result.Length = 1 Then
            ' If no row matches, or more than one does, oldValue stays 0, and that 0 is what a
            ' failed check puts back into the box.
            oldValue = CDec(result(0)("BOY_AMOUNT").ToString)
        End If
        If tbxBOYAMT.Text.Trim <> "" Then
            ' Leaving the box without changing the amount returns before any check or prompt, so
            ' simply tabbing through does not trigger messages.
            If CDec(tbxBOYAMT.Text) = oldValue Then
                Return
            Else
                ' The checks run in a fixed order and stop at the first failure; each one restores
                ' oldValue and returns focus to the box. First, the amount may not exceed the
                ' purchase price in tbxCalcPrice.
                If CDec(tbxBOYAMT.Text) > CDec(tbxCalcPrice.Text) Then
                    g.sendError("ต้องกรอกยอดยกมาให้น้อยกว่าราคาที่ซื้อเท่านั้น")
                    tbxBOYAMT.Text = oldValue
                    tbxBOYAMT.Focus()
                    Return
                End If
                ' Second, the amount must be at least the year's total depreciation, so
                ' subtracting that total cannot produce a negative year-end amount.
                If CDec(tbxBOYAMT.Text) < CDec(tbxAllDepre.Text) Then
                    g.sendError("ต้องกรอกยอดยกมาให้มากกว่ายอดค่าเสื่อมในปีเท่านั้น")
                    tbxBOYAMT.Text = oldValue
                    tbxBOYAMT.Focus()
                    Return
                End If
                ' Third, the amount minus the year's depreciation must not fall below the scrap
                ' value. For example, 10,000 - 2,000 = 8,000, which is below a scrap value of
                ' 9,000, so that entry is rejected.
                If CDec(tbxBOYAMT.Text) - CDec(tbxAllDepre.Text) < CDec(tbxScrapValue.Text) Then
                    g.sendError("ไม่สามารถกรอกได้เนื่องจากยอดยกมาที่กรอกเมื่อหักค่าเสื่อมในปีนี้แล้วมีผลทำให้ยอดคงเหลือปีนี้น้อยกว่าราคาซาก")
                    tbxBOYAMT.Text = oldValue
                    tbxBOYAMT.Focus()
                    Return
                End If
                '//ถ้าไม่เหมือนเดิม
                result(0)("BOY_AMOUNT") = CDec(tbxBOYAMT.Text.Trim)
                ' Answering Yes recomputes the end-of-year amount for this year only, as BOY minus
                ' the year's depreciation; for example, 10,000 - 2,000 gives 8,000 in both the box
                ' and the row. Answering No leaves the stored end-of-year amount unchanged.
                If g.sendYesNo("ต้องการให้โปรแกรมคำนวณยอดคงเหลือสิ้นปีให้โดยอัตโนมัติหรือไม่?" & vbCrLf & vbCrLf & _
                               "(หากเลือก Yes ระบบจะคำนวณให้เฉพาะยอดคงเหลือในปีปัจจุบันเท่านั้น" & vbCrLf & _
                               " ระบบจะไม่คำนวณปีอื่นๆให้เนื่องจากป้องกันความผิดพลาดในการบันทึกข้อมูล" & vbCrLf & _
                               " หลังจากแก้ไขแล้ว ผู้ใช้ควรตรวจสอบในปีอื่นๆเพื่อความถูกต้องอีกครั้ง)") = Windows.Forms.DialogResult.Yes Then
                    tbxEOYAMT.Text = (CDec(tbxBOYAMT.Text) - CDec(tbxAllDepre.Text)).ToString
                    result(0)("EOY_AMOUNT") = CDec(tbxEOYAMT.Text.Trim)
                End If
            End If
        Else
            ' Clearing the box is not allowed, so the stored amount is put back.
            tbxBOYAMT.Text = oldValue.ToString
            Return
        End If
    End Sub

    ''' <summary>
    ''' Validates a new end-of-year amount for the focused year against the values stored in
    ''' depreHistTable. It rejects negatives, and then applies one of two rule sets depending on how
    ''' the focused year compares with maxYear. A failed check restores the stored value and
    ''' refocuses the box.
    ''' </summary>
    Private Sub tbxEOYAMT_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxEOYAMT.Leave
        Dim oldValue As Decimal = 0
        Dim result As DataRow() = depreHistTable.Select("DEPRE_YEAR = '" & GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString & "'", "")
        If result.Length = 1 Then
            oldValue = CDec(result(0)("EOY_AMOUNT").ToString)
        End If
        If tbxEOYAMT.Text.Trim <> "" Then
            Dim minYear, maxYear As Integer
            ' An empty filter selects all rows, sorted by year in descending order. The first
            ' row's year is stored in minYear and the last row's in maxYear; if the table is
            ' empty, both remain 0.
            Dim yearResult As DataRow() = depreHistTable.Select("", "DEPRE_YEAR DESC")
            If yearResult.Length > 0 Then
                minYear = CInt(yearResult(0)("DEPRE_YEAR").ToString)
                maxYear = CInt(yearResult(yearResult.Length - 1)("DEPRE_YEAR").ToString)
            End If
            ' A negative amount is rejected whichever branch would follow.
            If CDec(tbxEOYAMT.Text) < 0 Then
                g.sendError("ยอดคงเหลือในปีต้องไม่ตำกว่า 0")
                tbxEOYAMT.Text = oldValue
                tbxEOYAMT.Focus()
                Return
            End If
            ' When the focused year is greater than maxYear, the amount is checked against the
            ' beginning-of-year box; otherwise it is checked against the purchase price.
            If CInt(GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString) > maxYear Then
                '//ต้องน้อยกว่าอันของ BOY Amount
                If CDec(tbxEOYAMT.Text) > CDec(tbxBOYAMT.Text) Then
                    g.sendError("ต้องกรอกยอดคงเหลือให้น้อยกว่าเหรือเท่ากับยอดยกมาเท่านั้น")
                    tbxEOYAMT.Text = oldValue
                    tbxEOYAMT.Focus()
                    Return
                Else
                    '//ถ้าน้อยกว่าจะคำนวณต่อ
                    If CInt(GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString) = minYear Then
                        ' The "#,#00.00" format groups thousands and always shows at least two
                        ' integer digits, so 1234.5 is shown as "1,234.50" and 5 as "05.00".
                        tbxAllDepre.Text = CDec(tbxEOYAMT.Text.Trim).ToString("#,#00.00")
                    End If
                    ' Only this branch writes the accepted amount back into the depreHistTable
                    ' row.
                    result(0)("EOY_AMOUNT") = CDec(tbxEOYAMT.Text.Trim)
                End If
            Else
                '//เปลี่ยนค่าแล้วเชคค่าสิ้นปี
                If CDec(tbxEOYAMT.Text) > CDec(tbxCalcPrice.Text) Then
                    g.sendError("ต้องกรอกยอดคงเหลือให้น้อยกว่าราคาที่ซื้อเท่านั้น")
                    tbxEOYAMT.Text = oldValue
                    tbxEOYAMT.Focus()
                Else
                    '//ถ้าไม่มากกว่าก็ไม่ทำไร
                End If
            End If
        Else
            ' As with the beginning-of-year box, a cleared box is refilled with the stored amount
            ' rather than being treated as zero.
            tbxEOYAMT.Text = oldValue.ToString
            Return
        End If
    End Sub


End Class
