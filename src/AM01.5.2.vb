' Holds the asset form's data routines, which run against SQL Server or MySQL depending on the
' configured server. Saving runs two stored procedures inside the caller's transaction. The asset
' item is written first, and the asset code it returns keys the depreciation record. Cancelling
' sends action C for the asset code built from the form. The helper routines derive the net price,
' expiry date and depreciation rate from the form fields, reset the form to the configured
' defaults, load the lookup tables, and check status changes against the status loaded with the
' record.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ' Query Statements

    Private Sub saveDataForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction)
        ' The action is A when s.isExistForMySQL reports no ASSET_ITEM row for the composed code,
        ' and U otherwise. The same stored procedure therefore handles both insert and update.
        Dim action As String
        ' The asset code is built by joining the group text, the trimmed label text and the asset
        ' number with no separator. For example, "AB", "-" and "0001" give "AB-0001".
        If Not s.isExistForMySQL(mysqlconnc, transac, "ASSET_ITEM", "ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text) Then
            action = "A"
        Else
            action = "U"
        End If
        Dim assetCode As String
        Dim itemCmd As MySqlCommand = mysqlconnc.CreateCommand
        itemCmd.CommandText = "AM01_SAVE_ITEM_DATA"
        itemCmd.CommandType = CommandType.StoredProcedure
        ' Both commands are enlisted in the caller's transaction, so the item row and the
        ' depreciation row are committed or rolled back together.
        itemCmd.Transaction = transac
        itemCmd.Parameters.AddWithValue("?P_ACTION", action)
        itemCmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        itemCmd.Parameters.AddWithValue("?P_ASSET_TYPE", lkupType.Text)
        itemCmd.Parameters.AddWithValue("?P_ASSET_GROUP", lkupGroup.Text)
        itemCmd.Parameters.AddWithValue("?P_ASSET_LOCATION", lkupLocation.Text)
        itemCmd.Parameters.AddWithValue("?P_RESP_USER_ID", DBNull.Value)
        itemCmd.Parameters.AddWithValue("?P_AC_CODE", tbxACCode.Text)
        itemCmd.Parameters.AddWithValue("?P_AC_CODE_DEPRE", tbxDepreACCode.Text)
        itemCmd.Parameters.AddWithValue("?P_AC_CODE_ACC", tbxAccACCode.Text)
        itemCmd.Parameters.AddWithValue("?P_PURCHASE_CODE", tbxPurchaseCode.Text)
        itemCmd.Parameters.AddWithValue("?P_MODEL_THA", tbxModelTH.Text)
        itemCmd.Parameters.AddWithValue("?P_MODEL_ENG", tbxModelEN.Text)
        itemCmd.Parameters.AddWithValue("?P_QTY", spinQty.Value)
        ' Thousands separators are stripped from the displayed prices, so "1,250.50" is sent as
        ' "1250.50".
        itemCmd.Parameters.AddWithValue("?P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
        itemCmd.Parameters.AddWithValue("?P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))
        ' An empty date box is sent as a database NULL; otherwise the text goes through
        ' g.dateConvert before binding.
        If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
            itemCmd.Parameters.AddWithValue("?P_BUY_DATE", DBNull.Value)
        Else
            itemCmd.Parameters.AddWithValue("?P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
        End If
        itemCmd.Parameters.AddWithValue("?P_LIFE", tbxLife.Text)
        If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
            itemCmd.Parameters.AddWithValue("?P_EXPIRE_DATE", DBNull.Value)
        Else
            itemCmd.Parameters.AddWithValue("?P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
        End If
        itemCmd.Parameters.AddWithValue("?P_REFERENCE", tbxReference.Text)
        itemCmd.Parameters.AddWithValue("?P_REMARK", tbxRemark.Text)
        Dim depreCmd As MySqlCommand
        ' With no new image file chosen, a picture that is still shown is rewritten from the IMAGE
        ' bytes of the first selected grid row. If no picture is shown, NULL is stored.
        If imagePath = "" Then
            If imgSample.Image Is Nothing Then
                itemCmd.Parameters.AddWithValue("?P_IMAGE", DBNull.Value)
            Else
                Dim imgBytes As Byte()
                Dim rowIndex As Integer = assetGridView.GetSelectedRows()(0)
                imgBytes = CType(assetGridView.GetRowCellValue(rowIndex, "IMAGE"), Byte())
                itemCmd.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob, imgBytes.Length).Value = imgBytes
            End If
        Else
            ' When an image file has been chosen, getImage supplies the bytes, and the blob
            ' parameter size is taken from their length.
            Dim newImage As Byte() = getImage()
            itemCmd.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob, newImage.Length).Value = getImage()
        End If
        ' The status is stored as the combo box index in text form, such as "4". checkChangeStatus
        ' compares oldStatus against these same strings.
        itemCmd.Parameters.AddWithValue("?P_STATUS", cmbStatus.SelectedIndex.ToString)
        If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
            itemCmd.Parameters.AddWithValue("?P_STATUS_DATE", DBNull.Value)
        Else
            itemCmd.Parameters.AddWithValue("?P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
        End If
        itemCmd.Parameters.AddWithValue("?P_STATUS_DETAIL", memStDetail.Text)
        itemCmd.Parameters.AddWithValue("?P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
        itemCmd.Parameters.AddWithValue("?P_CANCEL_FLAG", DBNull.Value)
        itemCmd.Parameters.AddWithValue("?P_OLD_ASSET_CODE", DBNull.Value)
        itemCmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        ' The stored procedure returns the asset code it saved through this output parameter,
        ' which is declared as VarChar of length 20. That value, not the text composed from the
        ' form, keys the depreciation record below.
        itemCmd.Parameters.Add("?O_ASSET_CODE", MySqlDbType.VarChar, 20)
        itemCmd.Parameters("?O_ASSET_CODE").Direction = ParameterDirection.Output
        itemCmd.ExecuteNonQuery()
        assetCode = CStr(itemCmd.Parameters("?O_ASSET_CODE").Value)

        ' Whether the depreciation row is added or updated is decided separately from the item
        ' row, using the returned asset code.
        If Not s.isExistForMySQL(mysqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) Then
            action = "A"
        Else
            action = "U"
        End If
        depreCmd = mysqlconnc.CreateCommand
        depreCmd.CommandText = "AM01_SAVE_DEPRE_DATA"
        depreCmd.CommandType = CommandType.StoredProcedure
        depreCmd.Transaction = transac
        depreCmd.Parameters.AddWithValue("?P_ACTION", action)
        depreCmd.Parameters.AddWithValue("?P_ASSET_CODE", assetCode)
        ' Each radio group sends the Value of its selected item, not the index. A SelectedIndex of
        ' -1 would make this lookup fail.
        depreCmd.Parameters.AddWithValue("?P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
        depreCmd.Parameters.AddWithValue("?P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
        If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
            depreCmd.Parameters.AddWithValue("?P_DEPRE_DATE", DBNull.Value)
        Else
            depreCmd.Parameters.AddWithValue("?P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
        End If
        depreCmd.Parameters.AddWithValue("?P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
        depreCmd.Parameters.AddWithValue("?P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
        depreCmd.Parameters.AddWithValue("?P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
        depreCmd.Parameters.AddWithValue("?P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
        depreCmd.Parameters.AddWithValue("?P_TRANS_FLAG", DBNull.Value)
        depreCmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        depreCmd.ExecuteNonQuery()
    End Sub

    Private Sub deleteDataForSQL(ByVal sqlconnc As SqlClient.SqlConnection, ByVal transac As SqlClient.SqlTransaction)
        ' Action C is passed to AM01_CANCEL. The code is composed the same way as on save, so it
        ' must match the code the record was saved under.
        Dim action As String = "C"
        Dim cmd As SqlClient.SqlCommand = sqlconnc.CreateCommand
        ' The square brackets quote the procedure name for SQL Server, and parameters use the @
        ' prefix. The MySQL variant below uses the ? prefix.
        cmd.CommandText = "[AM01_CANCEL]"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Transaction = transac
        cmd.Parameters.AddWithValue("@P_ACTION", action)
        cmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        cmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub deleteDataForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction)
        Dim action As String = "C"
        Dim cmd As MySqlCommand = mysqlconnc.CreateCommand
        cmd.CommandText = "AM01_CANCEL"
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Transaction = transac
        cmd.Parameters.AddWithValue("?P_ACTION", action)
        cmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        cmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        cmd.ExecuteNonQuery()
    End Sub

    Private Sub calcNetPrice()
        ' The net price is recalculated only when the buy price, calculation price and scrap value
        ' are all filled in; otherwise the net price box is left as it is.
        If tbxBuyPrice.Text <> "" And tbxCalcPrice.Text <> "" And tbxScrapValue.Text <> "" Then
            Dim calcPrice As Decimal = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            Dim scrapValue As Decimal = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            ' Scrap flag index 0 keeps the calculation price as the net price. Any other index
            ' subtracts the scrap value: 10,000 minus 1 gives "9,999.000" with N3 formatting.
            If rdoScrapFlag.SelectedIndex = 0 Then
                calcPrice = calcPrice
            Else
                calcPrice = calcPrice - scrapValue
            End If
            tbxNetCalcPrice.Text = calcPrice.ToString("N3")
        End If
    End Sub

    Private Sub getExpDate()
        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then
            ' The converted buy date is parsed with en-US rules, and the life in whole years is
            ' added. A five-year life from 15/03/2020 gives "15/03/2025". Because AddYears clamps
            ' invalid days, 29/02/2020 plus one year gives 28/02/2021.
            Dim expDate As DateTime = Convert.ToDateTime(g.dateConvert(tbxBuyDate.Text), New System.Globalization.CultureInfo("en-US")).AddYears(CInt(tbxLife.Text))
            tbxExpireDate.Text = expDate.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
        Else
            ' Clearing either input also clears the expiry date, so it never shows a value derived
            ' from stale data.
            tbxExpireDate.Text = ""
        End If
    End Sub

    Private Sub getDepreRate()
        If tbxLife.Text <> "" And rdoDepreType.SelectedIndex > -1 Then
            ' The selected depreciation type's Value and the life in years are passed to
            ' d.getDepreRate, and its result is shown with two decimals. A non-numeric life makes
            ' CInt throw.
            tbxDepreRate.Text = d.getDepreRate(rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value.ToString, CInt(tbxLife.Text)).ToString("N2")
        Else
            tbxDepreRate.Text = ""
        End If
    End Sub

    Private Sub formDataClear()
        ' Resetting the selection, the cached lookup picks and the old status snapshot returns the
        ' form to new-record state. An empty oldStatus passes every rule in checkChangeStatus.
        selectedRow = -1
        _slct_Type = ""
        _slct_Group = ""
        _slct_Location = ""
        cmbStatus.SelectedIndex = 0
        setStatusCtl()
        assetTabCtl.SelectedTabPageIndex = 0
        oldStatus = ""
        oldSTDate = ""
        oldSTDetail = ""
        tbxOldAssetCode.Text = ""
        tbxModelTH.Text = ""
        tbxModelEN.Text = ""
        tbxBuyDate.Text = ""
        tbxLife.Text = ""
        tbxExpireDate.Text = ""
        spinQty.Value = 1
        tbxReference.Text = ""
        tbxRemark.Text = ""
        imgSample.Image = Nothing
        tbxBuyPrice.Text = ""
        tbxCalcPrice.Text = ""
        ' The scrap value and the three radio groups start from the application settings. An empty
        ' setting selects index 0; otherwise the setting is converted to an index with CInt.
        tbxScrapValue.Text = My.Settings.defScrapValue
        tbxNetCalcPrice.Text = ""
        tbxAccDepre.Text = ""
        tbxDepreDate.Text = ""
        tbxDepreRate.Text = ""
        If My.Settings.defDepreType = "" Then
            rdoDepreType.SelectedIndex = 0
        Else
            rdoDepreType.SelectedIndex = CInt(My.Settings.defDepreType)
        End If
        If My.Settings.defScrapFlag = "" Then
            rdoScrapFlag.SelectedIndex = 0
        Else
            rdoScrapFlag.SelectedIndex = CInt(My.Settings.defScrapFlag)
        End If
        If My.Settings.defCalcFlag = "" Then
            rdoClacFlag.SelectedIndex = 0
        Else
            rdoClacFlag.SelectedIndex = CInt(My.Settings.defCalcFlag)
        End If
        tbxACCode.Text = ""
        tbxACCodeName.Text = ""
        tbxDepreACCode.Text = ""
        tbxDepreACCodeName.Text = ""
        tbxAccACCode.Text = ""
        tbxAccACCodeName.Text = ""
        tbxPurchaseCode.Text = ""
        tbxBuyDate.Enabled = True
        tbxLife.Enabled = True
        tbxStDate.Enabled = True
        tbxInstallDate.Enabled = True
        tbxBuyPrice.Enabled = True
        tbxCalcPrice.Enabled = True
        rdoDepreType.Enabled = True
        btnSave.Enabled = True
        btnDelete.Enabled = True
        ' setDepreCtl runs last, after the depreciation radio groups have their default
        ' selections.
        setDepreCtl()
    End Sub

    Public Sub initialData()
        ' Only the exact setting "SQL Server" selects SQL Server; any other value uses MySQL.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            ' Each branch fills the type, group and location tables and binds the three lookups.
            ' The group lookup alone passes a filter and a GROUP_ID ASC sort. The connection is
            ' opened and closed within this method.
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)
            g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            getLatestDepreDateForSQL(sqlconn)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            g.fillDataTableForMySQL(mysqlconn, groupSQL, groupTable)
            g.fillDataTableForMySQL(mysqlconn, locationSQL, locationTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            getLatestDepreDateForMySQL(mysqlconn)
            mysqlconn.Close()
        End If
        ' The asset table is emptied after the lookups load, so no previous asset list remains.
        assetTable.Clear()
    End Sub

    Private Sub getLatestDepreDateForSQL(ByVal sqlConnect As SqlClient.SqlConnection)
        Try
            Dim reader As SqlClient.SqlDataReader
            Dim cmd As SqlClient.SqlCommand = sqlConnect.CreateCommand
            ' The most recent processed period is the row flagged '*' with the latest
            ' PROCESS_DATE.
            cmd.CommandText = "SELECT TOP 1 DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC"
            reader = cmd.ExecuteReader
            If reader.Read Then
                ' A month of 3 becomes "03". When no row matches, _month and _year keep their
                ' earlier values.
                _month = reader("DEPRE_MONTH").ToString.PadLeft(2, "0"c)
                _year = reader("DEPRE_YEAR").ToString.PadLeft(4, "0"c)
            End If
        Catch ex As Exception
            ' Errors are reported through g.sendError and are not rethrown, so initialData
            ' continues and closes the connection.
            g.sendError(ex.Message)
        End Try
    End Sub

    Private Sub getLatestDepreDateForMySQL(ByVal mysqlConnect As MySqlConnection)
        Try
            Dim cmd As MySqlCommand = mysqlConnect.CreateCommand
            cmd.CommandText = "SELECT DEPRE_MONTH, DEPRE_YEAR FROM ASSET_DEPRE_MONTH_YEAR_HISTORY WHERE PROCESS_FLAG = '*' ORDER BY PROCESS_DATE DESC LIMIT 1 "
            Dim reader As MySqlDataReader = cmd.ExecuteReader
            If reader.Read Then
                _month = reader("DEPRE_MONTH").ToString.PadLeft(2, "0"c)
                ' Here the year is padded to two characters, so a four-digit year such as 2024 is
                ' left unchanged.
                _year = reader("DEPRE_YEAR").ToString.PadLeft(2, "0"c)
            End If
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
    End Sub

    Private Function checkChangeStatus() As Boolean
        ' Each target status is checked against the status loaded with the record. A refused
        ' change shows a message, puts the combo box back to the old index and returns False.
        ' Target indexes other than 0, 4 and 5 are always accepted.
        If cmbStatus.SelectedIndex = 0 Then
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "7" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค กลับไปเป็นสถานะปกติได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
            If oldStatus = "4" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะหมดอายุการใช้งาน กลับไปเป็นสถานะปกติได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
        ElseIf cmbStatus.SelectedIndex = 4 Then
            If oldStatus = "5" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะรอการติดตั้ง ไปเป็นสถานะหมดอายุการใช้งานได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค ไปเป็นสถานะหมดอายุการใช้งานได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
        ElseIf cmbStatus.SelectedIndex = 5 Then
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "7" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
            If oldStatus = "4" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะหมดอายุการใช้งาน กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
            ' A change from status 0 to 5 is refused only when a depreciation date is filled in;
            ' with an empty date it is allowed.
            If oldStatus = "0" And tbxDepreDate.Text <> "" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะปกติของทรัพย์สินที่ถูกประมวลไปแล้ว กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = CInt(oldStatus)
                Return False
            End If
        End If
        Return True
    End Function
End Class
