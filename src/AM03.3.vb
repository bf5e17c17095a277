' Handles the depreciation form's field events and button state. Leave handlers on the buy price,
' the depreciation base price and the scrap value check the three amounts against each other. On a
' conflict they clear and refocus the box; otherwise they end in calcNetPrice. The life and
' buy-date handlers feed getExpDate and getRate. lockControl and checkExecutable use the
' depreciation date text and a database lookup to decide which inputs and buttons are usable, and
' btnProcess_Click runs the depreciation stored procedure in a transaction, then reloads the
' asset.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports MySql.Data.MySqlClient

Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps scrap strictly below buy and the base price at or below buy. For example, buy 100 with
    ''' scrap 100 is rejected because the test is &lt;=, while buy 100 with base 100 passes because
    ''' only a strictly smaller buy fails. A blank box skips the checks but still recalculates, so
    ''' the net price reflects the cleared value.
    ''' </summary>
    Private Sub tbxBuyPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyPrice.Leave
        ' Only the exact text "0.000" is treated as blank and emptied; other zero spellings such
        ' as "0" go on to the comparisons.
        If tbxBuyPrice.Text = "" Then
            calcNetPrice()
            Exit Sub
        ElseIf tbxBuyPrice.Text = "0.000" Then
            tbxBuyPrice.Text = ""
            calcNetPrice()
            Exit Sub
        End If
        ' Commas are stripped as thousands separators, so "1,250.500" parses as 1250.500. Text
        ' that is still not numeric makes Convert.ToDecimal throw here, since nothing catches it.
        Dim _buyPrice As Decimal = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
        If tbxScrapValue.Text <> "" Then
            Dim _scrapValue As Decimal = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            If _buyPrice <= _scrapValue Then
                g.sendError("ราคาซื้อต้องมากกว่าราคาซาก")
                ' On a conflict the box is emptied and refocused and calcNetPrice is skipped, so
                ' the net price keeps its earlier value until a valid entry is left.
                tbxBuyPrice.Text = ""
                tbxBuyPrice.Focus()
                Exit Sub
            End If
        End If
        If tbxCalcPrice.Text <> "" Then
            Dim _calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            If _buyPrice < _calcPrice Then
                g.sendError("ราคาซื้อต้องมากกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อมราคา")
                tbxBuyPrice.Text = ""
                tbxBuyPrice.Focus()
                Exit Sub
            End If
        End If
        calcNetPrice()
    End Sub

    ''' <summary>
    ''' Mirrors the buy-price checks from the base side: the base must not exceed buy and must be
    ''' strictly above scrap. With buy 100 and scrap 10, a base of 100 passes, while 101 or 10 is
    ''' rejected.
    ''' </summary>
    Private Sub tbxCalcPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCalcPrice.Leave
        If tbxCalcPrice.Text = "" Then
            calcNetPrice()
            Exit Sub
        ElseIf tbxCalcPrice.Text = "0.000" Then
            tbxCalcPrice.Text = ""
            calcNetPrice()
            Exit Sub
        End If
        Dim _calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
        If tbxBuyPrice.Text <> "" Then
            Dim _buyPrice As Decimal = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            If _calcPrice > _buyPrice Then
                g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซื้อ")
                tbxCalcPrice.Text = ""
                tbxCalcPrice.Focus()
                Exit Sub
            End If
        End If
        If tbxScrapValue.Text <> "" Then
            Dim _scrapValue As Decimal = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            If _calcPrice <= _scrapValue Then
                g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซาก")
                tbxCalcPrice.Text = ""
                tbxCalcPrice.Focus()
                Exit Sub
            End If
        End If
        calcNetPrice()
    End Sub

    ''' <summary>
    ''' Scrap must be strictly below both buy and base. Once the checks pass, the warning box
    ''' appears every time a non-blank scrap value is left, even if it was not changed, before the
    ''' net price is recalculated.
    ''' </summary>
    Private Sub tbxScrapValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxScrapValue.Leave
        If tbxScrapValue.Text = "" Then
            calcNetPrice()
            Exit Sub
        ElseIf tbxScrapValue.Text = "0.000" Then
            tbxScrapValue.Text = ""
            calcNetPrice()
            Exit Sub
        End If
        Dim _scrapPrice As Decimal = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
        If tbxBuyPrice.Text <> "" Then
            Dim _buyPrice As Decimal = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            If _scrapPrice >= _buyPrice Then
                g.sendError("ราคาซากต้องน้อยกว่าราคาซื้อ")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Exit Sub
            End If
        End If
        If tbxCalcPrice.Text <> "" Then
            Dim _calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            If _scrapPrice >= _calcPrice Then
                g.sendError("ราคาซากต้องน้อยกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อม")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Exit Sub
            End If
        End If
        System.Windows.Forms.MessageBox.Show("การเปลี่ยนแปลงราคาซากระหว่างการคิดคำนวณค่าเสื่อม อาจมีผลทำให้การคิดค่าเสื่อมผิดเพี้ยนไป กรุณาตรวจสอบให้แน่ใจ", "คำเตือน", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        calcNetPrice()
    End Sub

    ''' <summary>
    ''' Switching the scrap option changes the net price, so it recalculates directly without any
    ''' amount validation.
    ''' </summary>
    Private Sub rdoScrapFlag_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoScrapFlag.SelectedIndexChanged
        calcNetPrice()
    End Sub

    ''' <summary>
    ''' An empty life clears the expiry date and also skips getRate.
    ''' </summary>
    Private Sub tbxLife_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLife.Leave
        If tbxLife.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        End If
        ' Round-tripping through Int32 normalises the text, so "007" becomes "7", and non-integer
        ' text throws. getRate runs whether or not an expiry date could be computed.
        tbxLife.Text = Convert.ToInt32(tbxLife.Text).ToString
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
        Else
            getExpDate()
        End If
        getRate()
    End Sub

    Private Sub tbxBuyDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyDate.Leave
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        End If
        ' When g.checkDate rejects the date, an error is shown, but the expiry date keeps its old
        ' text and focus is not returned to the box.
        Dim _checkDate As Boolean = g.checkDate(tbxBuyDate.Text)
        If _checkDate Then
            If tbxLife.Text = "" Then
                tbxExpireDate.Text = ""
            Else
                getExpDate()
            End If
        Else
            g.sendError("วันเดือนปีนี้ไม่สามารถใช้ได้ กรุณาตรวจสอบ")
        End If
    End Sub

    ''' <summary>
    ''' A filled depreciation date freezes every input that feeds the calculation, and an empty one
    ''' unlocks them. checkExecutable runs afterwards so the buttons are re-evaluated whenever the
    ''' lock state changes.
    ''' </summary>
    Private Sub lockControl()
        If tbxDepreDate.Text <> "" Then
            tbxBuyDate.Enabled = False
            tbxLife.Enabled = False
            tbxBuyPrice.Enabled = False
            tbxCalcPrice.Enabled = False
            tbxInstallDate.Enabled = False
            rdoDepreType.Enabled = False
            rdoScrapFlag.Enabled = False
        Else
            tbxBuyDate.Enabled = True
            tbxLife.Enabled = True
            tbxBuyPrice.Enabled = True
            tbxCalcPrice.Enabled = True
            tbxInstallDate.Enabled = True
            rdoDepreType.Enabled = True
            rdoScrapFlag.Enabled = True
        End If
        checkExecutable()
    End Sub

    ''' <summary>
    ''' Only a _status of "0" leaves the depreciation type editable.
    ''' </summary>
    Private Sub lockControlForReConfig()
        If _status <> "0" Then
            rdoDepreType.Enabled = False
        Else
            rdoDepreType.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Save is enabled whenever an asset code is present. Process and Rollback depend on one row
    ''' read from ASSET_DEPRE_INFO and on the latest processed period.
    ''' </summary>
    Private Sub checkExecutable()
        If tbxAssetCode.Text = "" Then
            btnSave.Enabled = False
            btnProcess.Enabled = False
            btnRollback.Enabled = False
            Exit Sub
        End If
        Dim _existFlag As Boolean = False
        Dim _buyMonth As String = String.Empty
        Dim _buyYear As String = String.Empty
        Dim _depreMonth As String = String.Empty
        Dim _depreYear As String = String.Empty
        Dim _latestMonth As String = String.Empty
        Dim _latestYear As String = String.Empty
        btnSave.Enabled = True
        ' Both branches run the same query and differ only in TOP 1 versus LIMIT 1, so a change to
        ' one must be mirrored in the other.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                Dim comm As SqlCommand = sqlconn.CreateCommand()
                ' The latest month and year come from the newest history row flagged '*' by
                ' PROCESS_DATE, whatever the asset. NULL columns become "" through
                ' DBNull.ToString, and those empty strings drive the button rules below.
                comm.CommandText = "SELECT (SELECT MONTH(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_MONTH  " & _
                                              ",(SELECT YEAR(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_YEAR  " & _
                                              ",MONTH(DEPRE_DATE) DEPRE_MONTH  " & _
                                              ",YEAR(DEPRE_DATE) DEPRE_YEAR  " & _
                                              ",(SELECT TOP 1 DEPRE_MONTH FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC) LATEST_MONTH  " & _
                                              ",(SELECT TOP 1 DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC) LATEST_YEAR " & _
                                               " FROM ASSET_DEPRE_INFO  WHERE ASSET_CODE = @ASSET_CODE "
                comm.Parameters.AddWithValue("@ASSET_CODE", tbxAssetCode.Text)
                Dim sqlread As SqlDataReader = comm.ExecuteReader()
                If sqlread.Read() Then
                    _buyMonth = sqlread("BUY_MONTH").ToString
                    _buyYear = sqlread("BUY_YEAR").ToString
                    _depreMonth = sqlread("DEPRE_MONTH").ToString
                    _depreYear = sqlread("DEPRE_YEAR").ToString
                    _latestMonth = sqlread("LATEST_MONTH").ToString
                    _latestYear = sqlread("LATEST_YEAR").ToString
                Else
                    _existFlag = False
                End If
                sqlread.Close()
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
            sqlconn.Close()
        Else
            mysqlconn.Open()
            Try
                Dim mysqlcomm As MySqlCommand = mysqlconn.CreateCommand()
                mysqlcomm.CommandText = "SELECT (SELECT MONTH(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_MONTH  " & _
                                              ",(SELECT YEAR(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_YEAR  " & _
                                              ",MONTH(DEPRE_DATE) DEPRE_MONTH  " & _
                                              ",YEAR(DEPRE_DATE) DEPRE_YEAR  " & _
                                              ",(SELECT DEPRE_MONTH FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 ) LATEST_MONTH  " & _
                                              ",(SELECT DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 ) LATEST_YEAR " & _
                                               " FROM ASSET_DEPRE_INFO  WHERE ASSET_CODE = @ASSET_CODE "
                mysqlcomm.Parameters.AddWithValue("@ASSET_CODE", tbxAssetCode.Text)
                Dim mysqlread As MySqlDataReader = mysqlcomm.ExecuteReader()
                If mysqlread.Read() Then
                    _buyMonth = mysqlread("BUY_MONTH").ToString
                    _buyYear = mysqlread("BUY_YEAR").ToString
                    _depreMonth = mysqlread("DEPRE_MONTH").ToString
                    _depreYear = mysqlread("DEPRE_YEAR").ToString
                    _latestMonth = mysqlread("LATEST_MONTH").ToString
                    _latestYear = mysqlread("LATEST_YEAR").ToString
                Else
                    _existFlag = False
                End If
                mysqlread.Close()
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
            mysqlconn.Close()
        End If
        ' Without a depreciation date there is nothing to roll back, and Process is offered only
        ' if some processed period exists.
        If _depreMonth = "" Then
            If _latestMonth <> "" Then
                btnProcess.Enabled = True
            Else
                btnProcess.Enabled = False
            End If
            btnRollback.Enabled = False
        Else
            btnRollback.Enabled = True
            If _latestMonth = "" Then
                btnProcess.Enabled = True
            Else
                ' The year is compared first, then the month. With equal years, a latest month of
                ' 3 against an asset month of 2 enables Process, while 3 against 3 disables it. A
                ' latest year earlier than the asset's year falls to the Else branch and also
                ' enables Process.
                If CInt(_latestYear) > CInt(_depreYear) Then
                    btnProcess.Enabled = True
                ElseIf CInt(_latestYear) = CInt(_depreYear) Then
                    If CInt(_latestMonth) > CInt(_depreMonth) Then
                        btnProcess.Enabled = True
                    Else
                        btnProcess.Enabled = False
                    End If
                Else
                    btnProcess.Enabled = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The asset code is blanked before clearForm resets the rest of the form.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbxAssetCode.Text = ""

        clearForm()
    End Sub

    ''' <summary>
    ''' Without an asset code the click does nothing.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcess.Click
        If tbxAssetCode.Text = "" Then
            Exit Sub
        End If
        Dim pass_flag As Boolean = False
        Dim output_msg As String = ""
        Dim depre_month As String = ""
        Dim depre_year As String = ""
        Dim total_scrap As Decimal

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            ' SPECIAL_DEPRE_PROCESS runs inside a transaction on the same connection. The command
            ' must have its Transaction set, because SqlClient refuses to execute a command on a
            ' connection with a pending transaction unless it is enlisted.
            Dim trans As SqlTransaction = sqlconn.BeginTransaction()
            Try
                Dim comm As SqlCommand = sqlconn.CreateCommand()
                comm.CommandText = "[SPECIAL_DEPRE_PROCESS]"
                comm.CommandType = CommandType.StoredProcedure
                comm.Transaction = trans

                comm.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                comm.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                ' The output message holds up to 1024 characters and is read after the commit,
                ' then shown through g.sendOK.
                comm.Parameters.Add("@P_OUTPUT_MSG", SqlDbType.VarChar, 1024)
                comm.Parameters("@P_OUTPUT_MSG").Direction = ParameterDirection.Output

                comm.ExecuteNonQuery()
                trans.Commit()
                pass_flag = True
                output_msg = comm.Parameters("@P_OUTPUT_MSG").Value.ToString
            Catch ex As Exception
                ' On failure the work is rolled back and pass_flag stays False, so no success
                ' message is shown and the asset is not reloaded.
                trans.Rollback()
                pass_flag = False
                g.sendError(ex.Message)
            End Try
            sqlconn.Close()
        End If
        ' A successful run reloads the asset through getAssetDepreInfo, so the form shows its
        ' state after processing.
        If pass_flag Then
            g.sendOK(output_msg)
            Call getAssetDepreInfo(tbxAssetCode.Text)
        End If
    End Sub

End Class
