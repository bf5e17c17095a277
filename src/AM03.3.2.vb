' Form logic that keeps an asset's depreciation inputs consistent and gates the database actions
' on them. Leave handlers for buy price, depreciation base price and scrap value check each new
' value against the other two, then recompute the net amount, while the buy date and life handlers
' recompute the expiry date and rate. lockControl decides which inputs stay editable from whether
' tbxDepreDate holds text, then calls checkExecutable, which reads the asset's depreciation period
' from SQL Server or MySQL to enable Save, Process and Rollback. btnProcess_Click runs
' SPECIAL_DEPRE_PROCESS in a transaction and reloads the asset on success.
Partial Public Class AM03
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Resets every input except tbxAssetCode, which btnClear_Click blanks first. tbxDepreDate must
    ''' be emptied before lockControl runs, because lockControl unlocks the inputs only when that
    ''' box is empty.
    ''' </summary>
    Private Sub clearForm()

        tbxAssetCode.Text = ""
        tbxBuyDate.Text = ""

        tbxLife.Text = ""
        tbxExpireDate.Text = ""

        tbxBuyPrice.Text = ""
        tbxCalcPrice.Text = ""
        tbxScrapValue.Text = ""
        tbxNetCalcPrice.Text = ""

        tbxAccDepre.Text = ""
        tbxDepreDate.Text = ""

        tbxDepreRate.Text = ""

        tbxInstallDate.Text = ""

        rdoDepreType.SelectedIndex = 0
        ' Index 1 is the "Not Include" branch in calcNetPrice, so a cleared form defaults to net =
        ' base price minus scrap.
        rdoScrapFlag.SelectedIndex = 1
        rdoClacFlag.SelectedIndex = 0

        depreHistTable.Clear()

        enableDepreHistory()
        _status = ""
        ' With tbxDepreDate now empty this re-enables the inputs, and through checkExecutable it
        ' disables all three buttons when the asset code is blank.
        lockControl()
    End Sub

    ''' <summary>
    ''' An empty life clears the rate; otherwise the selected depreciation type's item value and the
    ''' life in whole years go to p.getDepreRate, and the result is shown with two decimals. Life
    ''' text that is not an integer makes CType throw.
    ''' </summary>
    Private Sub getRate()
        If tbxLife.Text = "" Then
            tbxDepreRate.Text = ""
        Else
            tbxDepreRate.Text = p.getDepreRate(rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value.ToString(), CType(tbxLife.Text, Integer)).ToString("N2")
        End If
    End Sub

    ''' <summary>
    ''' Needs both buy date and life. The buy date goes through g.dateConvert, is parsed with en-US
    ''' culture, moved forward by the life in years and shown as dd/MM/yyyy. For example, a life of
    ''' 5 gives the same day and month five years later. AddYears turns 29 February into 28 February
    ''' when the target year is not a leap year.
    ''' </summary>
    Private Sub getExpDate()
        Dim d As Date
        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then
            ' AddYears receives the life text, which Visual Basic converts implicitly to an
            ' integer.
            d = Convert.ToDateTime(g.dateConvert(tbxBuyDate.Text), New System.Globalization.CultureInfo("en-US")).AddYears(tbxLife.Text)
            tbxExpireDate.Text = d.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
        Else
            tbxExpireDate.Text = ""
        End If
    End Sub

    Private Sub calcNetPrice()
        Dim calc As Decimal
        Dim scrap As Decimal
        Dim status As Integer
        Dim net As Decimal
        ' Runs only when all three price boxes have text; otherwise tbxNetCalcPrice keeps its old
        ' value rather than being cleared. The buy price is tested for presence but never used in
        ' the amount.
        If tbxBuyPrice.Text <> "" And tbxCalcPrice.Text <> "" And tbxScrapValue.Text <> "" Then
            calc = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            scrap = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            status = rdoScrapFlag.SelectedIndex
            If status = 0 Then ' Include
                net = calc
            Else ' Not Include
                ' For example, a base price of 10,000 and scrap of 1 with "Not Include" selected
                ' shows 9,999.000.
                net = calc - scrap
            End If
            tbxNetCalcPrice.Text = net.ToString("N3")
        End If
    End Sub

    ''' <summary>
    ''' Enforces scrap &lt; buy and base price &lt;= buy. A rejected value is blanked and focus
    ''' returns here, and the method exits without recomputing the net amount.
    ''' </summary>
    Private Sub tbxBuyPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyPrice.Leave
        Dim buy As Decimal
        Dim scrap As Decimal
        Dim calc As Decimal

        If tbxBuyPrice.Text = "" Then
            calcNetPrice()
            Exit Sub
        End If

        ' Only the exact text "0.000" counts as zero and is blanked; other spellings of zero are
        ' parsed and checked like any other value.
        If tbxBuyPrice.Text = "0.000" Then
            tbxBuyPrice.Text = ""
            calcNetPrice()
            Exit Sub
        Else
            buy = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
        End If

        If tbxScrapValue.Text <> "" Then
            scrap = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            If buy <= scrap Then
                g.sendError("ราคาซื้อต้องมากกว่าราคาซาก")
                tbxBuyPrice.Text = ""
                tbxBuyPrice.Focus()
                Exit Sub
            End If
        End If

        If tbxCalcPrice.Text <> "" Then
            calc = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            If buy < calc Then
                g.sendError("ราคาซื้อต้องมากกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อมราคา")
                tbxBuyPrice.Text = ""
                tbxBuyPrice.Focus()
                Exit Sub
            End If
        End If

        calcNetPrice()
    End Sub

    ''' <summary>
    ''' Mirror of the buy price checks from the base price side: base price &lt;= buy and base price
    ''' &gt; scrap. A rejected value is blanked and refocused.
    ''' </summary>
    Private Sub tbxCalcPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCalcPrice.Leave
        Dim calc As Decimal
        Dim buy As Decimal
        Dim scrap As Decimal

        If tbxCalcPrice.Text = "" Then
            calcNetPrice()
            Exit Sub
        End If

        If tbxCalcPrice.Text = "0.000" Then
            tbxCalcPrice.Text = ""
            calcNetPrice()
            Exit Sub
        Else
            calc = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
        End If


        If tbxBuyPrice.Text <> "" Then
            buy = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            If calc > buy Then
                g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซื้อ")
                tbxCalcPrice.Text = ""
                tbxCalcPrice.Focus()
                Exit Sub
            End If
        End If


        If tbxScrapValue.Text <> "" Then
            scrap = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            ' Equality is rejected here, so a base price equal to the scrap value fails.
            If calc <= scrap Then
                g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซาก")
                tbxCalcPrice.Text = ""
                tbxCalcPrice.Focus()
                Exit Sub
            End If
        End If

        calcNetPrice()

    End Sub

    ''' <summary>
    ''' Scrap must be strictly below both buy price and base price. lockControl never disables this
    ''' box, so scrap can still change after depreciation has started.
    ''' </summary>
    Private Sub tbxScrapValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxScrapValue.Leave
        Dim buy As Decimal
        Dim scrap As Decimal
        Dim calc As Decimal

        If tbxScrapValue.Text = "" Then
            calcNetPrice()
            Exit Sub
        End If

        If tbxScrapValue.Text = "0.000" Then
            tbxScrapValue.Text = ""
            calcNetPrice()
            Exit Sub
        Else
            scrap = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
        End If

        If tbxBuyPrice.Text <> "" Then
            buy = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            If scrap >= buy Then
                g.sendError("ราคาซากต้องน้อยกว่าราคาซื้อ")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Exit Sub
            End If
        End If


        If tbxCalcPrice.Text <> "" Then
            calc = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            If scrap >= calc Then
                g.sendError("ราคาซากต้องน้อยกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อม")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Exit Sub
            End If
        End If

        ' The warning appears on every accepted non-zero scrap value, not only when depreciation
        ' has already run.
        MessageBox.Show("การเปลี่ยนแปลงราคาซากระหว่างการคิดคำนวณค่าเสื่อม อาจมีผลทำให้การคิดค่าเสื่อมผิดเพี้ยนไป กรุณาตรวจสอบให้แน่ใจ", "คำเตือน", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        calcNetPrice()

    End Sub

    ''' <summary>
    ''' Switching between "Include" (index 0) and "Not Include" changes the net formula, so the
    ''' amount is recomputed right away.
    ''' </summary>
    Private Sub rdoScrapFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoScrapFlag.SelectedIndexChanged
        calcNetPrice()
    End Sub
    ''' <summary>
    ''' Blank life clears the expiry date and leaves the rate as it was.
    ''' </summary>
    Private Sub tbxLife_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLife.Leave
        If tbxLife.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        Else
            ' Round-trips through Convert.ToInt32, so "05" becomes "5". Non-integer text throws
            ' here.
            tbxLife.Text = Convert.ToInt32(tbxLife.Text).ToString
        End If

        ' OrElse keeps g.checkDate from being called on an empty date.
        If tbxBuyDate.Text = "" OrElse Not g.checkDate(tbxBuyDate.Text) Then
            tbxExpireDate.Text = ""
        Else
            getExpDate()
        End If

        getRate()
    End Sub

    ''' <summary>
    ''' An invalid date shows an error but leaves the previous expiry date in place.
    ''' </summary>
    Private Sub tbxBuyDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyDate.Leave
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        End If

        If g.checkDate(tbxBuyDate.Text) Then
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
    ''' Text in tbxDepreDate locks the inputs that drive depreciation. Scrap value, expiry date and
    ''' the calc flag are not touched.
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
    ''' The depreciation type stays selectable only when _status is "0"; clearForm sets _status to
    ''' "", which disables it.
    ''' </summary>
    Private Sub lockControlForReConfig()
        If _status = "0" Then
            rdoDepreType.Enabled = True
        Else
            rdoDepreType.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Save is enabled whenever an asset code exists. Process and Rollback depend on comparing the
    ''' asset's last depreciation date with the most recent history row flagged '*'.
    ''' </summary>
    Private Sub checkExecutable()

        If tbxAssetCode.Text = "" Then
            btnSave.Enabled = False
            btnProcess.Enabled = False
            btnRollback.Enabled = False
            Exit Sub
        End If

        Dim exists As Boolean = False
        Dim Buy_Month As String = String.Empty
        Dim Buy_Year As String = String.Empty
        Dim Depre_Month As String = String.Empty
        Dim Depre_Year As String = String.Empty
        Dim Latest_Month As String = String.Empty
        Dim Latest_Year As String = String.Empty


        btnSave.Enabled = True

        ' The two branches differ only in provider classes and in TOP 1 versus LIMIT 1. The
        ' connection is opened before the Try, so a failure to open is not reported through
        ' g.sendError.
        If My.Settings.selectedServer = "SQL Server" Then
            ' SQL Server
            sqlconn.Open()
            Dim cmd As SqlClient.SqlCommand

            Try
                cmd = sqlconn.CreateCommand
                With cmd
                    ' The query returns a row only if ASSET_DEPRE_INFO has the asset. Without that
                    ' row every period string stays empty, which leaves both Process and Rollback
                    ' disabled.
                    .CommandText = "SELECT (SELECT MONTH(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_MONTH " _
                        & " ,(SELECT YEAR(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_YEAR " _
                        & " ,MONTH(DEPRE_DATE) DEPRE_MONTH " _
                        & " ,YEAR(DEPRE_DATE) DEPRE_YEAR " _
                        & " ,(SELECT TOP 1 DEPRE_MONTH FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC) LATEST_MONTH " _
                        & " ,(SELECT TOP 1 DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC) LATEST_YEAR " _
                        & " FROM ASSET_DEPRE_INFO " _
                        & " WHERE ASSET_CODE = @ASSET_CODE "
                    .Parameters.AddWithValue("@ASSET_CODE", tbxAssetCode.Text)

                End With

                Dim sqlReader As SqlClient.SqlDataReader

                sqlReader = cmd.ExecuteReader()

                If sqlReader.Read() Then

                    ' A NULL column gives DBNull, whose ToString is an empty string, so a missing
                    ' DEPRE_DATE reads as "".
                    Buy_Month = sqlReader.Item("BUY_MONTH").ToString
                    Buy_Year = sqlReader.Item("BUY_YEAR").ToString
                    Depre_Month = sqlReader.Item("DEPRE_MONTH").ToString
                    Depre_Year = sqlReader.Item("DEPRE_YEAR").ToString
                    Latest_Month = sqlReader.Item("LATEST_MONTH").ToString
                    Latest_Year = sqlReader.Item("LATEST_YEAR").ToString

                Else

                    exists = False

                End If

                sqlReader.Close()

            Catch ex As Exception

                g.sendError(ex.Message)

            End Try
            sqlconn.Close()


        Else
            mysqlconn.Open()

            Dim mysqlcmd As MySql.Data.MySqlClient.MySqlCommand

            Try
                mysqlcmd = mysqlconn.CreateCommand

                With mysqlcmd

                    .CommandText = "SELECT (SELECT MONTH(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_MONTH " _
                        & " ,(SELECT YEAR(BUY_DATE) FROM ASSET_ITEM WHERE ASSET_CODE = @ASSET_CODE) BUY_YEAR " _
                        & " ,MONTH(DEPRE_DATE) DEPRE_MONTH " _
                        & " ,YEAR(DEPRE_DATE) DEPRE_YEAR " _
                        & " ,(SELECT DEPRE_MONTH FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 ) LATEST_MONTH " _
                        & " ,(SELECT DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 ) LATEST_YEAR " _
                        & " FROM ASSET_DEPRE_INFO " _
                        & " WHERE ASSET_CODE = @ASSET_CODE "
                    .Parameters.AddWithValue("@ASSET_CODE", tbxAssetCode.Text)
                End With

                Dim sqlReader As MySql.Data.MySqlClient.MySqlDataReader

                sqlReader = mysqlcmd.ExecuteReader()

                If sqlReader.Read() Then

                    Buy_Month = sqlReader.Item("BUY_MONTH").ToString
                    Buy_Year = sqlReader.Item("BUY_YEAR").ToString
                    Depre_Month = sqlReader.Item("DEPRE_MONTH").ToString
                    Depre_Year = sqlReader.Item("DEPRE_YEAR").ToString
                    Latest_Month = sqlReader.Item("LATEST_MONTH").ToString
                    Latest_Year = sqlReader.Item("LATEST_YEAR").ToString

                Else

                    exists = False

                End If

                sqlReader.Close()

            Catch ex As Exception

                g.sendError(ex.Message)

            End Try

            mysqlconn.Close()

        End If

        ' With no depreciation date yet, Process needs some processed period to exist, and there
        ' is nothing to roll back.
        If Depre_Month = "" Then
            If Latest_Month <> "" Then
                btnProcess.Enabled = True
            Else
                btnProcess.Enabled = False
            End If
            btnRollback.Enabled = False
        Else
            ' A recorded depreciation date allows rollback. Process is allowed when no period has
            ' been processed, or when the latest period is strictly later than the asset's, year
            ' first and then month. For example, depreciation month 6 against latest month 7 of
            ' the same year enables it, but latest month 6 does not.
            btnRollback.Enabled = True
            If Latest_Month = "" Then ' ถ้าเดือนล่าสุดว่าง 
                btnProcess.Enabled = True
            ElseIf CInt(Latest_Year) > CInt(Depre_Year) Then ' ถ้าปีล่าสุดมากกว่าปีที่คำนวณ ให้ปุ่มปรับปรุงค่าทำงานได้
                btnProcess.Enabled = True
            ElseIf CInt(Latest_Year) = CInt(Depre_Year) Then ' ถ้าปีล่าสุดเท่ากับปีที่คำนวณ
                If CInt(Latest_Month) > CInt(Depre_Month) Then ' ถ้าเดือนล่าสุดมากกว่าเดือนที่คำนวณ ให้ปุ่มปรับปรุงค่าทำงานได้
                    btnProcess.Enabled = True
                Else
                    btnProcess.Enabled = False
                End If
            Else
                btnProcess.Enabled = False
            End If
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbxAssetCode.Text = ""
        clearForm()
    End Sub

    ''' <summary>
    ''' Passes the asset code and logged-in user to SPECIAL_DEPRE_PROCESS and receives a message of
    ''' up to 1024 characters. exists becomes True only after Commit succeeds; any exception rolls
    ''' back and reports the error instead.
    ''' </summary>
    Private Sub btnProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnProcess.Click

        Dim exists As Boolean = False

        If tbxAssetCode.Text = "" Then
            Exit Sub
        End If

        Dim outputStr As String = ""

        If My.Settings.selectedServer = "SQL Server" Then
            ' SQL Server
            sqlconn.Open()
            Dim trans As SqlClient.SqlTransaction
            trans = sqlconn.BeginTransaction()
            Dim cmd As SqlClient.SqlCommand

            Try
                cmd = sqlconn.CreateCommand
                With cmd
                    .CommandText = "[SPECIAL_DEPRE_PROCESS]"
                    .CommandType = CommandType.StoredProcedure
                    .Transaction = trans
                    .Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                    .Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    .Parameters.Add("@P_OUTPUT_MSG", SqlDbType.VarChar, 1024)
                    .Parameters.Item("@P_OUTPUT_MSG").Direction = ParameterDirection.Output
                    .ExecuteNonQuery()
                    trans.Commit()
                    exists = True
                    ' The output parameter is read after Commit; its value comes back once
                    ' ExecuteNonQuery has run.
                    outputStr = .Parameters.Item("@P_OUTPUT_MSG").Value.ToString
                End With

            Catch ex As Exception
                trans.Rollback()
                exists = False
                g.sendError(ex.Message)
            End Try

            sqlconn.Close()

        Else
            ' MySQL
            mysqlconn.Open()
            Dim trans As MySql.Data.MySqlClient.MySqlTransaction
            trans = mysqlconn.BeginTransaction()
            Dim cmd As MySql.Data.MySqlClient.MySqlCommand

            Try
                cmd = mysqlconn.CreateCommand
                With cmd
                    .CommandText = "SPECIAL_DEPRE_PROCESS"
                    .CommandType = CommandType.StoredProcedure
                    .Transaction = trans
                    ' The MySQL provider names parameters with the "?" prefix, so these names must
                    ' match the procedure's parameters without the prefix.
                    .Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                    .Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    .Parameters.Add("?P_OUTPUT_MSG", MySql.Data.MySqlClient.MySqlDbType.VarChar, 1024)
                    .Parameters.Item("?P_OUTPUT_MSG").Direction = ParameterDirection.Output
                    .ExecuteNonQuery()
                    trans.Commit()
                    exists = True
                    outputStr = .Parameters.Item("?P_OUTPUT_MSG").Value.ToString
                End With

            Catch ex As Exception
                trans.Rollback()
                exists = False
                g.sendError(ex.Message)
            End Try

            mysqlconn.Close()

        End If

        ' On success the procedure's message is shown and getAssetDepreInfo reloads the asset, so
        ' the form reflects what the procedure changed.
        If exists Then
            g.sendOK(outputStr)
            getAssetDepreInfo(tbxAssetCode.Text)
        End If

    End Sub

End Class
