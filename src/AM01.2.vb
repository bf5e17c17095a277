' An asset register screen that works against either SQL Server or MySQL, chosen by the
' selectedServer setting, through the sqlconn and mysqlconn connections whose string is set on
' load. The type, group and location lookups feed a filter query whose rows fill assetTable
' through the g helpers. Leaving the price, life and buy-date boxes validates them against each
' other and against the last processed period (_year, _month), then calls calcNetPrice, getExpDate
' or getDepreRate. Saving runs one transaction and then reloads the grid, refocusing the row whose
' ASSET_CODE equals assetCode, which in turn refills the detail fields through getItemInfo.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On close, the asset menu entry is re-enabled first and then g.enableAllMenu restores the
    ''' rest of the main menu.
    ''' </summary>
    Private Sub AM01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAssetMngr.Enabled = True
        g.enableAllMenu()

    End Sub

    ''' <summary>
    ''' The connection string has to be in place here, before any handler below opens sqlconn or
    ''' mysqlconn; both branches take the same string from s.getSqlConnectionString.
    ''' </summary>
    Private Sub AM01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = s.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = s.getSqlConnectionString
        End If

        Me.Icon = main.Icon
        initialData()
        ' "All" is the value the filter queries compare against to drop a condition, so starting
        ' all three lookups on it lists every asset.
        lkupType.Text = "All"
        lkupGroup.Text = "All"
        lkupLocation.Text = "All"

        formDataClear()

        ' A MySQL login never sets sqlDB, so its codes take "-". On SQL Server only the two
        ' database names listed here change the label; any other name leaves it as designed.
        If My.Settings.selectedServer <> "SQL Server" Or My.Settings.sqlDB = "LORROZA_ASSET" Then
            LabelControl2.Text = "-"
        ElseIf My.Settings.sqlDB = "LORROZA_ASSET_EV" Then
            LabelControl2.Text = "E"
        End If


    End Sub

    Private Sub lkupType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lkupType.EditValueChanged
        ' For "All" the group lookup gets every group; otherwise the type text is placed unquoted
        ' into a DataTable filter on TYPE_ID, so only groups of that type are offered.
        If (Not lkupType.Text = "") Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            If lkupType.Text = "All" Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & lkupType.Text, "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub

    Private Sub lkupGroup_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lkupGroup.EditValueChanged
        ' Copies the chosen group id into tbxAssetGroup; "All" or an empty lookup leaves the box
        ' empty.
        If (Not lkupGroup.Text = "") Or lkupGroup.EditValue <> Nothing Or lkupGroup.EditValue <> "" Then
            If lkupGroup.Text = "All" Then
                tbxAssetGroup.Text = ""
            Else
                tbxAssetGroup.Text = lkupGroup.EditValue.ToString
            End If
        Else
            tbxAssetGroup.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Makes a value fit inside a single-quoted SQL literal by doubling each quote. For MySQL,
    ''' backslashes are doubled too, because MySQL reads them as escapes by default: O'K\1 becomes
    ''' O''K\\1 for MySQL and O''K\1 for SQL Server. A Nothing value throws on ToString, so the
    ''' lookups must hold a value.
    ''' </summary>
    Private Function sqlValue(ByVal value As Object, ByVal forMySql As Boolean) As String
        Dim text As String = value.ToString
        If forMySql Then
            text = text.Replace("\", "\\")
        End If
        Return text.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The asset rows of the three lookups for MySQL (Filter, and LoadData after a save or delete):
    ''' DATE_FORMAT gives the dd/mm/yyyy text.
    ''' </summary>
    Private Function assetQueryForMySQL() As String
        ' Each lookup adds one test: if its value is "All", the literal comparison is true and
        ' that column is not filtered. With type "All" and group G01, the first test is ('All' =
        ' 'All') and passes for every row, while the second reduces to A.ASSET_GROUP = 'G01'. The
        ' three empty *_NAME columns make the result carry those column names.
        Return " SELECT " & _
                   "A.ASSET_CODE " & _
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
                   " WHERE (('" & sqlValue(lkupType.EditValue, True) & "' = 'All') OR (A.ASSET_TYPE = '" & sqlValue(lkupType.EditValue, True) & "')) " & _
                   "AND (('" & sqlValue(lkupGroup.EditValue, True) & "' = 'All') OR (A.ASSET_GROUP = '" & sqlValue(lkupGroup.EditValue, True) & "'))  " & _
                   "AND (('" & sqlValue(lkupLocation.EditValue, True) & "' = 'All') OR (A.ASSET_LOCATION = '" & sqlValue(lkupLocation.EditValue, True) & "'))  " & _
                   "ORDER BY A.ASSET_CODE ASC "
    End Function

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' All three lookups must show text; otherwise the click does nothing and the current list
        ' stays.
        If Not lkupType.Text = "" And Not lkupGroup.Text = "" And Not lkupLocation.Text = "" Then
            Dim Sql As String
            Dim sqlMysql As String

            ' The asset number and detail fields are cleared first, so nothing from the previously
            ' focused asset stays on screen beside the new list.
            tbxAssetNo.Text = ""
            formDataClear()

            If My.Settings.selectedServer = "SQL Server" Then
                ' The same column list as assetQueryForMySQL, with CONVERT style 103 giving the
                ' dd/mm/yyyy text that DATE_FORMAT gives on MySQL. Either server therefore fills
                ' assetTable with the same date layout. Values are escaped without backslash
                ' doubling, since SQL Server treats backslash as a plain character.
                Sql = " SELECT " & _
                        "A.ASSET_CODE " & _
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
                        " WHERE (('" & sqlValue(lkupType.EditValue, False) & "' = 'All') OR (A.ASSET_TYPE = '" & sqlValue(lkupType.EditValue, False) & "')) " & _
                        "AND (('" & sqlValue(lkupGroup.EditValue, False) & "' = 'All') OR (A.ASSET_GROUP = '" & sqlValue(lkupGroup.EditValue, False) & "'))  " & _
                        "AND (('" & sqlValue(lkupLocation.EditValue, False) & "' = 'All') OR (A.ASSET_LOCATION = '" & sqlValue(lkupLocation.EditValue, False) & "'))  " & _
                        "ORDER BY A.ASSET_CODE ASC "

                ' The connection is open only for the time it takes to fill assetTable.
                sqlconn.Open()
                g.fillDataTableForSQL(sqlconn, Sql, assetTable)
                sqlconn.Close()
            Else
                sqlMysql = assetQueryForMySQL()

                mysqlconn.Open()
                g.fillDataTableForMySQL(mysqlconn, sqlMysql, assetTable)

                mysqlconn.Close()
            End If


        End If
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        tbxAssetNo.Text = ""
        formDataClear()
    End Sub


    Private Sub cmbStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStatus.SelectedIndexChanged
        setStatusCtl()
    End Sub

    ''' <summary>
    ''' Empty text, or exactly "0.000", leaves the field empty and recomputes the net price. Other
    ''' text must match the pattern: a digit, then digits or commas, then at most three decimals. So
    ''' "1,250.5" passes as 1250.5, while ".5" and "12.3456" fail. The buy price must then be above
    ''' the scrap value and at least the calculation price; on a failure the box is cleared and
    ''' refocused, and calcNetPrice is skipped.
    ''' </summary>
    Private Sub tbxBuyPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyPrice.Leave
        If tbxBuyPrice.Text = "" Then
            calcNetPrice()
        Else
            ' Only this exact text counts as zero here; "0" goes on to the pattern check and is
            ' parsed as 0.
            If tbxBuyPrice.Text = "0.000" Then
                tbxBuyPrice.Text = ""
                calcNetPrice()
            Else
                Dim r As System.Text.RegularExpressions.Regex = _
                        New System.Text.RegularExpressions.Regex("^\d[\d,]*(\.[0-9]{1,3})?$")

                If Not r.IsMatch(tbxBuyPrice.Text) Then
                    g.sendError("กรุณากรอกตัวเลขจำนวนเต็มหรือทศนิยมไม่เกิน 3 ตำแหน่ง")
                    tbxBuyPrice.Text = ""
                    tbxBuyPrice.Focus()
                Else
                    Dim buyPrice As Decimal = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
                    Dim scrapPrice As Decimal
                    Dim calcPrice As Decimal

                    If Not tbxScrapValue.Text = "" Then
                        scrapPrice = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))

                        ' Equal counts as a failure: a buy price of 1000 with a scrap value of
                        ' 1000 is rejected.
                        If buyPrice <= scrapPrice Then
                            g.sendError("ราคาซื้อต้องมากกว่าราคาซาก")
                            tbxBuyPrice.Text = ""
                            tbxBuyPrice.Focus()
                            Exit Sub
                        End If
                    End If

                    If Not tbxCalcPrice.Text = "" Then
                        calcPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))

                        If buyPrice < calcPrice Then
                            g.sendError("ราคาซื้อต้องมากกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อมราคา")
                            tbxBuyPrice.Text = ""
                            tbxBuyPrice.Focus()
                            Exit Sub
                        End If
                    End If

                    calcNetPrice()
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' The calculation price uses the same pattern and must lie above the scrap value and at or
    ''' below the buy price. With buy 1000 and scrap 100, a calculation price of 100 is rejected and
    ''' 500 is accepted. Each check runs only when the other box is filled.
    ''' </summary>
    Private Sub tbxCalcPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxCalcPrice.Leave
        If tbxCalcPrice.Text = "" Then
            calcNetPrice()
        Else
            If tbxCalcPrice.Text = "0.000" Then
                tbxCalcPrice.Text = ""
                calcNetPrice()
            Else
                Dim r As System.Text.RegularExpressions.Regex = _
                        New System.Text.RegularExpressions.Regex("^\d[\d,]*(\.[0-9]{1,3})?$")

                If Not r.IsMatch(tbxCalcPrice.Text) Then
                    g.sendError("กรุณากรอกตัวเลขจำนวนเต็มหรือทศนิยมไม่เกิน 3 ตำแหน่ง")
                    tbxCalcPrice.Text = ""
                    tbxCalcPrice.Focus()
                Else
                    Dim calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
                    Dim buyPrice As Decimal
                    Dim scrapPrice As Decimal

                    If Not tbxBuyPrice.Text = "" Then
                        buyPrice = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))

                        If calcPrice > buyPrice Then
                            g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซื้อ")
                            tbxCalcPrice.Text = ""
                            tbxCalcPrice.Focus()
                            Exit Sub
                        End If
                    End If

                    If Not tbxScrapValue.Text = "" Then
                        scrapPrice = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))

                        If calcPrice <= scrapPrice Then
                            g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซาก")
                            tbxCalcPrice.Text = ""
                            tbxCalcPrice.Focus()
                            Exit Sub
                        End If
                    End If

                    calcNetPrice()

                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike the two price boxes, the scrap value is checked with Decimal.TryParse under the
    ''' current culture rather than the three-decimal pattern. It must then be strictly below both
    ''' the buy price and the calculation price; with a calculation price of 500, a scrap value of
    ''' 500 is rejected.
    ''' </summary>
    Private Sub tbxScrapValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxScrapValue.Leave
        If tbxScrapValue.Text = "" Then
            calcNetPrice()
        Else
            If tbxScrapValue.Text = "0.000" Then
                tbxScrapValue.Text = ""
                calcNetPrice()
            Else
                Dim scrapPrice As Decimal
                If Not Decimal.TryParse(tbxScrapValue.Text.Replace(",", ""), scrapPrice) Then
                    g.sendError("กรุณากรอกตัวเลขจำนวนเต็มหรือทศนิยมไม่เกิน 3 ตำแหน่ง")
                    tbxScrapValue.Text = ""
                    tbxScrapValue.Focus()
                    Exit Sub
                End If
                Dim buyPrice As Decimal
                Dim calcPrice As Decimal

                If Not tbxBuyPrice.Text = "" Then
                    buyPrice = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))

                    If scrapPrice >= buyPrice Then
                        g.sendError("ราคาซากต้องน้อยกว่าราคาซื้อ")
                        tbxScrapValue.Text = ""
                        tbxScrapValue.Focus()
                        Exit Sub
                    End If
                End If

                If Not tbxCalcPrice.Text = "" Then
                    calcPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))

                    If scrapPrice >= calcPrice Then
                        g.sendError("ราคาซากต้องน้อยกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อม")
                        tbxScrapValue.Text = ""
                        tbxScrapValue.Focus()
                        Exit Sub
                    End If
                End If

                calcNetPrice()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the scrap option only recomputes the net price; no field is validated.
    ''' </summary>
    Private Sub rdoScrapFlag_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoScrapFlag.SelectedIndexChanged
        calcNetPrice()
    End Sub

    ''' <summary>
    ''' A different depreciation type needs a fresh rate from getDepreRate.
    ''' </summary>
    Private Sub rdoDepreType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDepreType.SelectedIndexChanged
        getDepreRate()
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rewrites the life in canonical form ("007" becomes "7") and throws a
    ''' FormatException on text that is not a whole number. The expiry date is only worked out when
    ''' a buy date exists, but the depreciation rate is recomputed in both cases.
    ''' </summary>
    Private Sub tbxLife_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLife.Leave
        If tbxLife.Text = "" Then
            tbxExpireDate.Text = ""
        Else
            tbxLife.Text = Convert.ToInt32(tbxLife.Text).ToString
            If tbxBuyDate.Text = "" Then
                tbxExpireDate.Text = ""
            Else
                getExpDate()
            End If

            getDepreRate()
        End If
    End Sub

    ''' <summary>
    ''' A buy date must pass g.checkDate. It is then read through g.dateConvert with the en-US
    ''' culture, so the month and year come out consistently, and it must fall after the last
    ''' processed period. A later year is accepted, and an earlier year is rejected. Within the same
    ''' year, the month must be greater than _month: with a period of month 6, a month-6 date is
    ''' rejected and a month-7 date is accepted.
    ''' </summary>
    Private Sub tbxBuyDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxBuyDate.Leave
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
        Else
            If g.checkDate(tbxBuyDate.Text) Then
                Dim dtt As Date = Convert.ToDateTime(g.dateConvert(tbxBuyDate.Text), New System.Globalization.CultureInfo("en-US"))
                Dim buyMonth As Integer = dtt.Month
                Dim buyYear As Integer = dtt.Year

                If CInt(_year) < buyYear Then
                    If tbxLife.Text = "" Then
                        tbxExpireDate.Text = ""
                    Else
                        getExpDate()
                    End If
                ElseIf CInt(_year) = buyYear Then
                    If CInt(_month) >= buyMonth Then
                        ' The error names the last processed period, padded to a two-digit month
                        ' and a four-digit year, and the date is cleared so the period check
                        ' cannot be bypassed.
                        g.sendError("กรุณากรอกวันเดือนปีที่ซื้อให้มากกว่างวดที่ประมวลผลล่าสุด ซึ่งก็คือเดือน " & g.getMonthName(_month.ToString.PadLeft(2, "0"c), "THA") & " ปี " & _year.ToString.PadLeft(4, "0"c))
                        tbxBuyDate.Text = ""
                        tbxBuyDate.Focus()
                    Else
                        If tbxLife.Text = "" Then
                            tbxExpireDate.Text = ""
                        Else
                            getExpDate()
                        End If
                    End If
                Else
                    g.sendError("กรุณากรอกวันเดือนปีที่ซื้อให้มากกว่างวดที่ประมวลผลล่าสุด ซึ่งก็คือเดือน " & g.getMonthName(_month.ToString.PadLeft(2, "0"c), "THA") & " ปี " & _year.ToString.PadLeft(4, "0"c))
                    tbxBuyDate.Text = ""
                    tbxBuyDate.Focus()
                End If
            Else
                ' An unreadable date only raises the error; the text and focus stay as they were,
                ' and the expiry date is not changed.
                g.sendError("วันเดือนปีนี้ไม่สามารถใช้ได้ กรุณาตรวจสอบ")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both checks run before any connection is opened, so a rejected form touches nothing in the
    ''' database.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not checkData() Then
            Exit Sub
        End If

        If Not checkChangeStatus() Then Exit Sub

        Dim result As Boolean = False

        ' All writes of one save share one transaction: any exception rolls everything back and
        ' shows its message, and the connection is closed in Finally on either outcome.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim sqltrans As SqlTransaction = sqlconn.BeginTransaction()
            Try
                saveDataForSQL(sqlconn, sqltrans)
                sqltrans.Commit()
                result = True
            Catch ex As Exception
                sqltrans.Rollback()
                result = False
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try

        Else
            mysqlconn.Open()
            Dim sqltrans As MySqlTransaction = mysqlconn.BeginTransaction()
            Try
                saveDataForMySQL(mysqlconn, sqltrans)
                sqltrans.Commit()
                result = True
            Catch ex As Exception
                sqltrans.Rollback()
                result = False
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If


        If result Then
            g.sendOK("บันทึกข้อมูลเรียบร้อย")
            ' LoadData reloads the list after the save, and the saved asset's row is then located
            ' by the assetCode field.
            LoadData()
            Dim currRow As Integer = assetGridView.FocusedRowHandle
            Dim nRow As Integer = FindGridRow(assetGridCtl, assetGridView, "ASSET_CODE", assetCode)

            ' InvalidRowHandle is returned when no row holds the saved asset code; focus then stays
            ' where the reload left it.
            If Not nRow = DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                assetGridView.FocusedRowHandle = nRow
            Else
                assetGridView.FocusedRowHandle = currRow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finds the first row, searching from row handle 0, whose column value equals the search text,
    ''' and focuses it. The result is that row's handle or InvalidRowHandle. On an exception the
    ''' message is shown, and the value nRow held at that point is returned, 0 if the failure came
    ''' before the search. Tag is set to "FINDING" for the time the focus is being changed.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As DevExpress.XtraGrid.Views.Grid.GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
        Dim View As DevExpress.XtraGrid.Views.Base.ColumnView = GridCtr.MainView
        Dim nRow As Integer = 0

        Try
            Dim Col As DevExpress.XtraGrid.Columns.GridColumn = View.Columns(ColumnName)
            nRow = View.LocateByValue(0, Col, SearchText)
            GridCtr.Tag = "FINDING"

            If Not nRow = DevExpress.XtraGrid.GridControl.InvalidRowHandle Then
                GridViewCtr.FocusedRowHandle = nRow
            End If

            GridCtr.Tag = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return nRow
    End Function


    ''' <summary>
    ''' Details load only when the grid has rows, exactly one row is selected and its handle is not
    ''' negative; DevExpress gives group rows negative handles, so they are skipped.
    ''' </summary>
    Private Sub assetGridView_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles assetGridView.FocusedRowChanged
        If assetGridView.RowCount > 0 And assetGridView.SelectedRowsCount = 1 Then
            If assetGridView.GetSelectedRows()(0) > -1 Then
                getItemInfo()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Clearing imagePath together with the preview means no image path remains set for this asset.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        imgSample.Image = Nothing
        imagePath = ""
    End Sub

    ''' <summary>
    ''' A file over 1000 pixels in either dimension is refused: imagePath is cleared and the old
    ''' preview stays. A smaller file is drawn, stretched, onto a new 165 x 96 bitmap that serves as
    ''' the preview. The source image is disposed either way, while imagePath keeps the file's
    ''' location.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        With imageOpenDialog
            .RestoreDirectory = True
            .Title = "เลือกไฟล์ภาพ"
            .Filter = "JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png|BMP (*.bmp)|*.bmp"
        End With

        If imageOpenDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If imageOpenDialog.FileName <> "" Or imageOpenDialog.FileName.Length > 0 Then
                imagePath = imageOpenDialog.FileName

                Dim objImage As Image = New Bitmap(imagePath)

                If objImage.Width > 1000 Or objImage.Height > 1000 Then
                    MsgBox("ภาพมีขนาดใหญ่กว่า 1000 x 1000 pixels. กรุณาลดขนาดภาพเพื่อการแสดงผลที่เหมาะสม", MsgBoxStyle.Critical, "คำเตือน")
                    imagePath = ""
                Else
                    Dim bmp As New Drawing.Bitmap(165, 96)
                    ' Inside this block g is the local Graphics, which hides the g helper used
                    ' everywhere else in the class.
                    Dim g As Drawing.Graphics = Drawing.Graphics.FromImage(bmp)
                    g.DrawImage(objImage, 0, 0, bmp.Width - 1, bmp.Height - 1)
                    g.Dispose()
                    imgSample.Image = bmp
                End If
                objImage.Dispose()
            End If
        End If

    End Sub

End Class
