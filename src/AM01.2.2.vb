' Maintains fixed assets from one form that works against either SQL Server or MySQL, chosen by
' My.Settings.selectedServer. Type, group and location lookups filter the asset list into
' assetTable, and focusing a grid row loads that asset into the edit fields. Leaving the price
' fields checks buy price, depreciation base and scrap value against each other, and each edit
' that passes calls calcNetPrice. Leaving the life or buy date fields fills in the expiry date and
' the depreciation rate. Save validates first, writes in one transaction, reloads the list and
' refocuses the saved asset.
#Region "Import namespace"
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports System.Data
Imports System.Environment
Imports System.Globalization
#End Region

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

#Region "EVENTS"

#Region "FORM EVENTS"
    ''' <summary>
    ''' Runs when the form closes and turns the main window's asset manager menu entry back on
    ''' before calling g.enableAllMenu.
    ''' </summary>
    Private Sub AM01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAssetMngr.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' The connection string goes only to the connection that matches the server setting. Only the
    ''' exact text "SQL Server" selects sqlconn; any other value selects mysqlconn, and all later
    ''' database code here branches the same way. The lookups are set to "All" after initialData and
    ''' before formDataClear. LabelControl2 gets "-" or "E" for the two named databases; for any
    ''' other database name it keeps its designer text.
    ''' </summary>
    Private Sub AM01_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = s.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = s.getSqlConnectionString
        End If
        Me.Icon = main.Icon
        Call initialData()
        lkupType.Text = "All"
        lkupGroup.Text = "All"
        lkupLocation.Text = "All"
        Call formDataClear()
        If My.Settings.sqlDB = "LORROZA_ASSET" Then
            LabelControl2.Text = "-"
        Else
            If My.Settings.sqlDB = "LORROZA_ASSET_EV" Then
                LabelControl2.Text = "E"
            End If
        End If
    End Sub
#End Region

#Region "BUTTON EVENTS"
    ''' <summary>
    ''' Rebuilds the group lookup from groupTable whenever the type changes. The "All" type passes
    ''' an empty filter; any other type passes the row filter "TYPE_ID = " followed by the lookup
    ''' text, so only that type's groups are offered.
    ''' </summary>
    Private Sub lkupType_EditValueChanged(sender As Object, e As EventArgs) Handles lkupType.EditValueChanged
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            If lkupType.Text = "All" Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & lkupType.Text, "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected group's value into tbxAssetGroup. "All" and an empty lookup both leave
    ''' the box empty.
    ''' </summary>
    Private Sub lkupGroup_EditValueChanged(sender As Object, e As EventArgs) Handles lkupGroup.EditValueChanged
        If lkupGroup.Text <> "" Or lkupGroup.EditValue <> Nothing Or lkupGroup.EditValue <> "" Then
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
    ''' Searching needs text in all three lookups. It clears the asset number and the form first, so
    ''' no edits from an earlier asset stay visible next to the new result.
    ''' </summary>
    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        If lkupType.Text <> "" And lkupGroup.Text <> "" And lkupLocation.Text <> "" Then
            tbxAssetNo.Text = ""
            Call formDataClear()
            If My.Settings.selectedServer = "SQL Server" Then
                ' Each filter is written as "('value' = 'All') OR column = 'value'". When a lookup
                ' is "All" the first half is true and that filter drops out; for example type
                ' "All", group "G01" and location "All" leave only the A.ASSET_GROUP = 'G01' test.
                ' Single quotes in each value are doubled. The LEFT JOIN keeps assets that have no
                ' ASSET_DEPRE_INFO row, so their D columns come back NULL. The three empty
                ' AC_CODE_*_NAME columns make sure assetTable has those columns. Style 103 returns
                ' dates as dd/mm/yyyy text.
                Dim query As String = " SELECT A.ASSET_CODE " & _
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
                                            " WHERE (('" & lkupType.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_TYPE = '" & lkupType.EditValue.ToString.Replace("'", "''") & "'))" & _
                                            " AND (('" & lkupGroup.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_GROUP = '" & lkupGroup.EditValue.ToString.Replace("'", "''") & "')) " & _
                                            " AND (('" & lkupLocation.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_LOCATION = '" & lkupLocation.EditValue.ToString.Replace("'", "''") & "')) " & _
                                            " ORDER BY A.ASSET_CODE ASC "
                ' The connection is opened only for the time it takes to fill assetTable.
                sqlconn.Open()
                g.fillDataTableForSQL(sqlconn, query, assetTable)
                sqlconn.Close()
            Else
                ' Same query for MySQL. DATE_FORMAT with '%d/%m/%Y' gives the same dd/mm/yyyy text
                ' as style 103. Backslashes are doubled before quotes are doubled, because MySQL
                ' string literals treat a backslash as an escape character.
                Dim query As String = " SELECT A.ASSET_CODE " & _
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
                                            " WHERE (('" & lkupType.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "' = 'All') OR (A.ASSET_TYPE = '" & lkupType.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "'))" & _
                                            " AND (('" & lkupGroup.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "' = 'All') OR (A.ASSET_GROUP = '" & lkupGroup.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "')) " & _
                                            " AND (('" & lkupLocation.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "' = 'All') OR (A.ASSET_LOCATION = '" & lkupLocation.EditValue.ToString.Replace("\", "\\").Replace("'", "''") & "')) " & _
                                            " ORDER BY A.ASSET_CODE ASC "
                mysqlconn.Open()
                g.fillDataTableForMySQL(mysqlconn, query, assetTable)
                mysqlconn.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts a new entry by clearing the asset number and every form field.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        tbxAssetNo.Text = ""
        Call formDataClear()
    End Sub

    ''' <summary>
    ''' Any status change goes through setStatusCtl.
    ''' </summary>
    Private Sub cmbStatus_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStatus.SelectedIndexChanged
        Call setStatusCtl()
    End Sub

    ''' <summary>
    ''' An empty buy price, and the exact text "0.000", both count as no price and go straight to
    ''' calcNetPrice. Commas are removed before the text is converted to a decimal. The buy price
    ''' must be strictly greater than the scrap value and at least the depreciation base. For
    ''' example, buy 1,000 against scrap 1,000 is rejected, while buy 1,000 against base 1,000 is
    ''' accepted. A rejection clears the box, refocuses it and returns without recalculating.
    ''' </summary>
    Private Sub tbxBuyPrice_Leave(sender As Object, e As EventArgs) Handles tbxBuyPrice.Leave
        If tbxBuyPrice.Text = "" Then
            Call calcNetPrice()
            Return
        End If
        If tbxBuyPrice.Text = "0.000" Then
            tbxBuyPrice.Text = ""
            Call calcNetPrice()
            Return
        End If
        ' Text that does not match the pattern is rejected with a message, cleared and refocused.
        Dim rgx As New Regex("(\d+)(.[0-9]{1,3})")
        If Not rgx.IsMatch(tbxBuyPrice.Text) Then
            Call g.sendError("กรุณากรอกตัวเลขจำนวนเต็มหรือทศนิยมไม่เกิน 3 ตำแหน่ง")
            tbxBuyPrice.Text = ""
            tbxBuyPrice.Focus()
        Else
            Dim buyPrice As Decimal = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            Dim otherPrice As Decimal
            If tbxScrapValue.Text <> "" Then
                otherPrice = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
                If buyPrice <= otherPrice Then
                    Call g.sendError("ราคาซื้อต้องมากกว่าราคาซาก")
                    tbxBuyPrice.Text = ""
                    tbxBuyPrice.Focus()
                    Return
                End If
            End If
            If tbxCalcPrice.Text <> "" Then
                otherPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
                If buyPrice < otherPrice Then
                    Call g.sendError("ราคาซื้อต้องมากกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อมราคา")
                    tbxBuyPrice.Text = ""
                    tbxBuyPrice.Focus()
                    Return
                End If
            End If
            Call calcNetPrice()
        End If
    End Sub

    ''' <summary>
    ''' Same empty and "0.000" handling as the buy price. The depreciation base must be no more than
    ''' the buy price and strictly above the scrap value. For example, with buy 500 and scrap 50, a
    ''' base of 50 is rejected and a base of 51 is accepted.
    ''' </summary>
    Private Sub tbxCalcPrice_Leave(sender As Object, e As EventArgs) Handles tbxCalcPrice.Leave
        If tbxCalcPrice.Text = "" Then
            Call calcNetPrice()
            Return
        End If
        If tbxCalcPrice.Text = "0.000" Then
            tbxCalcPrice.Text = ""
            Call calcNetPrice()
            Return
        End If
        Dim rgx As New Regex("(\d+)(.[0-9]{1,3})")
        If Not rgx.IsMatch(tbxCalcPrice.Text) Then
            Call g.sendError("กรุณากรอกตัวเลขจำนวนเต็มหรือทศนิยมไม่เกิน 3 ตำแหน่ง")
            tbxCalcPrice.Text = ""
            tbxCalcPrice.Focus()
        Else
            Dim calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            Dim compPrice As Decimal
            If tbxBuyPrice.Text <> "" Then
                compPrice = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
                If calcPrice > compPrice Then
                    Call g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซื้อ")
                    tbxCalcPrice.Text = ""
                    tbxCalcPrice.Focus()
                    Exit Sub
                End If
            End If
            If tbxScrapValue.Text <> "" Then
                compPrice = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
                ' The test is calcPrice <= compPrice, so a base equal to the scrap value is
                ' rejected here.
                If calcPrice <= compPrice Then
                    Call g.sendError("ราคาที่นำไปคำนวณค่าเสื่อมราคาต้องน้อยกว่าหรือเท่ากับราคาซาก")
                    tbxCalcPrice.Text = ""
                    tbxCalcPrice.Focus()
                    Exit Sub
                End If
            End If
            Call calcNetPrice()
        End If
    End Sub

    ''' <summary>
    ''' The scrap value must be strictly below both the buy price and the depreciation base, checked
    ''' only against whichever of the two is filled in. Empty and "0.000" both count as no scrap
    ''' value.
    ''' </summary>
    Private Sub tbxScrapValue_Leave(sender As Object, e As EventArgs) Handles tbxScrapValue.Leave
        If tbxScrapValue.Text = "" Then
            Call calcNetPrice()
            Return
        End If
        If tbxScrapValue.Text = "0.000" Then
            tbxScrapValue.Text = ""
            Call calcNetPrice()
            Exit Sub
        End If
        Dim scrapVal As Decimal = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
        Dim otherPrice As Decimal
        If tbxBuyPrice.Text <> "" Then
            otherPrice = Convert.ToDecimal(tbxBuyPrice.Text.Replace(",", ""))
            If scrapVal >= otherPrice Then
                Call g.sendError("ราคาซากต้องน้อยกว่าราคาซื้อ")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Return
            End If
        End If
        If tbxCalcPrice.Text <> "" Then
            otherPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            If scrapVal >= otherPrice Then
                Call g.sendError("ราคาซากต้องน้อยกว่าหรือเท่ากับราคาที่นำไปคำนวณค่าเสื่อม")
                tbxScrapValue.Text = ""
                tbxScrapValue.Focus()
                Return
            End If
        End If
        Call calcNetPrice()
    End Sub

    ''' <summary>
    ''' Changing the scrap option recalculates the net price.
    ''' </summary>
    Private Sub rdoScrapFlag_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdoScrapFlag.SelectedIndexChanged
        Call calcNetPrice()
    End Sub


    ''' <summary>
    ''' Changing the depreciation type recomputes the depreciation rate.
    ''' </summary>
    Private Sub rdoDepreType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdoDepreType.SelectedIndexChanged
        Call getDepreRate()
    End Sub

    ''' <summary>
    ''' Clearing the life clears the expiry date and returns before the rate is recomputed.
    ''' Convert.ToInt32 rewrites the text as a plain integer, so "007" becomes "7". The expiry date
    ''' is computed only when a buy date exists, but the depreciation rate is recomputed in both
    ''' cases.
    ''' </summary>
    Private Sub tbxLife_Leave(sender As Object, e As EventArgs) Handles tbxLife.Leave
        If tbxLife.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        End If
        tbxLife.Text = Convert.ToInt32(tbxLife.Text).ToString()
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
        Else
            Call getExpDate()
        End If
        Call getDepreRate()
    End Sub

    ''' <summary>
    ''' The buy date has to fall in a month after the last processed period, held in _year and
    ''' _month. With the period at month 6 of year Y, any date in Y-1 is rejected, a date in month 6
    ''' of Y is rejected, and a date in month 7 of Y or in Y+1 is accepted. An accepted date
    ''' recomputes the expiry date only when a life is entered.
    ''' </summary>
    Private Sub tbxBuyDate_Leave(sender As Object, e As EventArgs) Handles tbxBuyDate.Leave
        If tbxBuyDate.Text = "" Then
            tbxExpireDate.Text = ""
            Exit Sub
        End If
        If g.checkDate(tbxBuyDate.Text) Then
            ' The text returned by g.dateConvert is parsed with the en-US culture, so the result
            ' does not depend on the machine's regional settings.
            Dim buy As Date = Convert.ToDateTime(g.dateConvert(tbxBuyDate.Text), _
                                                 New CultureInfo("en-US"))
            Dim buyMont, buyYear As Integer
            buyMont = buy.Month
            buyYear = buy.Year
            If CInt(_year) < buyYear Then
                If tbxLife.Text = "" Then
                    tbxExpireDate.Text = ""
                Else
                    Call getExpDate()
                End If
            Else
                If CInt(_year) = buyYear Then
                    If CInt(_month) >= buyMont Then
                        ' The message names the period month, from g.getMonthName in Thai, and the
                        ' year padded to four digits. The date is cleared and refocused.
                        Call g.sendError("กรุณากรอกวันเดือนปีที่ซื้อให้มากกว่างวดที่ประมวลผลล่าสุด ซึ่งก็คือเดือน " _
                                         + g.getMonthName(_month.ToString().PadLeft(2, "0"c), "THA") + " ปี " _
                                         + _year.ToString().PadLeft(4, "0"c))
                        tbxBuyDate.Text = ""
                        tbxBuyDate.Focus()
                    Else
                        If tbxLife.Text = "" Then
                            tbxExpireDate.Text = ""
                        Else
                            Call getExpDate()
                        End If
                    End If
                Else
                    Call g.sendError("กรุณากรอกวันเดือนปีที่ซื้อให้มากกว่างวดที่ประมวลผลล่าสุด ซึ่งก็คือเดือน " _
                                         + g.getMonthName(_month.ToString().PadLeft(2, "0"c), "THA") + " ปี " _
                                         + _year.ToString().PadLeft(4, "0"c))
                    tbxBuyDate.Text = ""
                    tbxBuyDate.Focus()
                End If
            End If
        Else
            ' When g.checkDate rejects the text, only the message is shown; the text stays in the
            ' box.
            Call g.sendError("วันเดือนปีนี้ไม่สามารถใช้ได้ กรุณาตรวจสอบ")
        End If
    End Sub

    ''' <summary>
    ''' checkData and then checkChangeStatus must both return True before anything is written. Each
    ''' save uses one transaction on a freshly opened connection. Any exception from saveDataForSQL
    ''' or saveDataForMySQL rolls back the whole transaction, shows the exception message and leaves
    ''' status False. The connection is closed in every case.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not checkData() Then
            Exit Sub
        End If
        If Not checkChangeStatus() Then
            Exit Sub
        End If
        Dim status As Boolean = False
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim trans As SqlTransaction = sqlconn.BeginTransaction()
            Try
                Call saveDataForSQL(sqlconn, trans)
                trans.Commit()
                status = True
            Catch ex As Exception
                trans.Rollback()
                status = False
                Call g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim trans As MySqlTransaction = mysqlconn.BeginTransaction()
            Try
                Call saveDataForMySQL(mysqlconn, trans)
                trans.Commit()
                status = True
            Catch ex As Exception
                trans.Rollback()
                status = False
                Call g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If
        If status Then
            Call g.sendOK("บันทึกข้อมูลเรียบร้อย")
            ' Reloads the list, then moves the focus to the row whose ASSET_CODE equals assetCode.
            Call LoadData()
            ' Captured after LoadData, so this is the handle focused in the reloaded grid. The
            ' focus falls back to it when the saved code is not found.
            Dim oldRow As Integer = assetGridView.FocusedRowHandle
            Dim foundRow As Integer = FindGridRow(assetGridCtl, assetGridView, "ASSET_CODE", assetCode)
            If foundRow <> GridControl.InvalidRowHandle Then
                assetGridView.FocusedRowHandle = foundRow
            Else
                assetGridView.FocusedRowHandle = oldRow
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up SearchText in ColumnName with LocateByValue, starting from row 0, and focuses that
    ''' row when it is found. The result is the row handle, or GridControl.InvalidRowHandle when
    ''' nothing matches. GridCtr.Tag holds "FINDING" only while the focus is being changed and is
    ''' reset to Nothing afterwards. If an exception is thrown, for example for an unknown column
    ''' name, it is shown in a message box and the function returns whatever value it held, which is
    ''' 0 if the lookup never finished.
    ''' </summary>
    Private Function FindGridRow(ByVal GridCtr As DevExpress.XtraGrid.GridControl, ByVal GridViewCtr As GridView, ByVal ColumnName As String, ByVal SearchText As String) As Integer
        Dim SearchGridView As ColumnView = CType(GridCtr.MainView, ColumnView)
        FindGridRow = 0
        Try
            Dim curColumn As Columns.GridColumn = CType(SearchGridView.Columns.Item(ColumnName), Columns.GridColumn)
            FindGridRow = CType(SearchGridView.LocateByValue(0, curColumn, SearchText), System.Int32)
            GridCtr.Tag = "FINDING"
            If FindGridRow <> GridControl.InvalidRowHandle Then
                GridViewCtr.FocusedRowHandle = FindGridRow
            End If
            GridCtr.Tag = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads the asset details only when the grid has rows, exactly one row is selected and that
    ''' row's handle is not negative. DevExpress uses negative handles for group rows and invalid
    ''' rows.
    ''' </summary>
    Private Sub assetGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles assetGridView.FocusedRowChanged
        If assetGridView.RowCount > 0 And assetGridView.SelectedRowsCount = 1 Then
            If assetGridView.GetSelectedRows()(0) > -1 Then
                getItemInfo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the picture from the preview and clears imagePath.
    ''' </summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        imgSample.Image = Nothing
        imagePath = ""
    End Sub

#End Region

#End Region

End Class
