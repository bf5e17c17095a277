' Maintains asset records on a form: it saves an asset item and then its depreciation settings
' through MySQL stored procedures, cancels items on SQL Server or MySQL, and works out net price,
' expiry date and depreciation rate from the form's fields. It also resets the form, loads the
' type, group and location lookups and the latest processed depreciation month and year, and
' checks status changes. Saving and cancelling run inside a connection and transaction the caller
' supplies. The asset code comes from the group text, LabelControl2's trimmed text and the asset
' number. State shared with the rest of the class includes assetCode, imagePath, oldStatus, _month
' and _year.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Partial Public Class AM01
    Inherits System.Windows.Forms.Form

#Region "Initial Variable"
#End Region

#Region "SAVE/DELETE DATA"
    ''' <summary>
    ''' Runs two stored procedures in order on the caller's transaction, so the caller commits or
    ''' rolls back both together: the item row first, then the depreciation row keyed by the code
    ''' the first procedure returns. Each action flag is "A" when no row with that code exists yet
    ''' and "U" otherwise.
    ''' </summary>
    Private Sub saveDataForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction)
        ' assetCode is the form's field, as in saveDataForSQL: btnSave_Click focuses the saved row by it.
        Dim flag As String
        Dim save_cmd, save_depre_cmd As MySqlCommand

        ' The key is the three parts joined: group "EQ", label "-" and number "0001" give
        ' "EQ-0001". The same join is used for the procedure parameter below and in both cancel
        ' methods, so all of them must build it the same way.
        If s.isExistForMySQL(mysqlconnc, transac, "ASSET_ITEM", "ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text) = False Then
            flag = "A"
        Else
            flag = "U"
        End If

        save_cmd = mysqlconnc.CreateCommand
        save_cmd.CommandText = "AM01_SAVE_ITEM_DATA"
        save_cmd.CommandType = CommandType.StoredProcedure
        save_cmd.Transaction = transac
        save_cmd.Parameters.AddWithValue("?P_ACTION", flag)
        save_cmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        save_cmd.Parameters.AddWithValue("?P_ASSET_TYPE", lkupType.Text)
        save_cmd.Parameters.AddWithValue("?P_ASSET_GROUP", lkupGroup.Text)
        save_cmd.Parameters.AddWithValue("?P_ASSET_LOCATION", lkupLocation.Text)
        ' The responsible user, cancel flag and old asset code are always sent as null from here,
        ' and the user id is the fixed text "Admin".
        save_cmd.Parameters.AddWithValue("?P_RESP_USER_ID", DBNull.Value)
        save_cmd.Parameters.AddWithValue("?P_AC_CODE", tbxACCode.Text)
        save_cmd.Parameters.AddWithValue("?P_AC_CODE_DEPRE", tbxDepreACCode.Text)
        save_cmd.Parameters.AddWithValue("?P_AC_CODE_ACC", tbxAccACCode.Text)
        save_cmd.Parameters.AddWithValue("?P_PURCHASE_CODE", tbxPurchaseCode.Text)
        save_cmd.Parameters.AddWithValue("?P_MODEL_THA", tbxModelTH.Text)
        save_cmd.Parameters.AddWithValue("?P_MODEL_ENG", tbxModelEN.Text)
        save_cmd.Parameters.AddWithValue("?P_QTY", spinQty.Value)
        ' Thousands separators are removed before sending, so "1,250.500" goes out as "1250.500".
        save_cmd.Parameters.AddWithValue("?P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
        save_cmd.Parameters.AddWithValue("?P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))

        ' An empty date box becomes a database null; any other text is passed through
        ' g.dateConvert.
        If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
            save_cmd.Parameters.AddWithValue("?P_BUY_DATE", DBNull.Value)
        Else
            save_cmd.Parameters.AddWithValue("?P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
        End If

        save_cmd.Parameters.AddWithValue("?P_LIFE", tbxLife.Text)

        If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
            save_cmd.Parameters.AddWithValue("?P_EXPIRE_DATE", DBNull.Value)
        Else
            save_cmd.Parameters.AddWithValue("?P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
        End If

        save_cmd.Parameters.AddWithValue("?P_REFERENCE", tbxReference.Text)
        save_cmd.Parameters.AddWithValue("?P_REMARK", tbxRemark.Text)

        ' Chooses the picture. With no new file path and no picture shown, a null is sent. With a
        ' picture shown but no new path, the bytes are read back from the selected grid row's
        ' IMAGE column, so an update keeps the stored picture. With a new path, getImage supplies
        ' the bytes.
        If imagePath = "" Then
            If imgSample.Image Is Nothing Then
                save_cmd.Parameters.AddWithValue("?P_IMAGE", DBNull.Value)
            Else
                ' Relies on a grid row being selected whenever a picture is shown without a new
                ' path.
                Dim rowIndex As Integer = assetGridView.GetSelectedRows(0)
                Dim pic As Byte() = assetGridView.GetRowCellValue(rowIndex, "IMAGE")
                save_cmd.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob, pic.Length).Value = pic
            End If
        Else
            save_cmd.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob, getImage.Length).Value = getImage()
        End If

        ' Status is stored as the combo's index written as text, the same codes that
        ' checkChangeStatus compares with oldStatus.
        save_cmd.Parameters.AddWithValue("?P_STATUS", cmbStatus.SelectedIndex.ToString())

        If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
            save_cmd.Parameters.AddWithValue("?P_STATUS_DATE", DBNull.Value)
        Else
            save_cmd.Parameters.AddWithValue("?P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
        End If

        save_cmd.Parameters.AddWithValue("?P_STATUS_DETAIL", memStDetail.Text)
        ' IIf evaluates both of its arguments, so g.dateConvert also runs when the box is empty;
        ' only the chosen value is sent.
        save_cmd.Parameters.AddWithValue("?P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
        save_cmd.Parameters.AddWithValue("?P_CANCEL_FLAG", DBNull.Value)
        save_cmd.Parameters.AddWithValue("?P_OLD_ASSET_CODE", DBNull.Value)
        save_cmd.Parameters.AddWithValue("?P_USER_ID", "Admin")

        ' Receives the asset code the procedure writes back, up to 20 characters. It is copied
        ' into assetCode below and used as the key for the depreciation save.
        save_cmd.Parameters.Add("?O_ASSET_CODE", MySqlDbType.VarChar, 20)
        save_cmd.Parameters("?O_ASSET_CODE").Direction = ParameterDirection.Output

        save_cmd.ExecuteNonQuery()

        assetCode = save_cmd.Parameters("?O_ASSET_CODE").Value

        ' Checked against the code the item procedure returned, so a newly added item gets "A"
        ' here as well.
        If s.isExistForMySQL(mysqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) = False Then
            flag = "A"
        Else
            flag = "U"
        End If

        save_depre_cmd = mysqlconnc.CreateCommand
        save_depre_cmd.CommandText = "AM01_SAVE_DEPRE_DATA"
        save_depre_cmd.CommandType = CommandType.StoredProcedure
        save_depre_cmd.Transaction = transac
        save_depre_cmd.Parameters.AddWithValue("?P_ACTION", flag)
        save_depre_cmd.Parameters.AddWithValue("?P_ASSET_CODE", assetCode)
        ' Sends the selected radio item's Value, not its position. Other radio groups below are
        ' handled the same way.
        save_depre_cmd.Parameters.AddWithValue("?P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
        ' An empty box becomes null; otherwise the text is sent exactly as typed.
        save_depre_cmd.Parameters.AddWithValue("?P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))

        If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
            save_depre_cmd.Parameters.AddWithValue("?P_DEPRE_DATE", DBNull.Value)
        Else
            save_depre_cmd.Parameters.AddWithValue("?P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
        End If

        save_depre_cmd.Parameters.AddWithValue("?P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
        save_depre_cmd.Parameters.AddWithValue("?P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
        save_depre_cmd.Parameters.AddWithValue("?P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
        save_depre_cmd.Parameters.AddWithValue("?P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
        save_depre_cmd.Parameters.AddWithValue("?P_TRANS_FLAG", DBNull.Value)
        save_depre_cmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        save_depre_cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Cancels the asset on SQL Server with action "C", using the same composed asset code as the
    ''' save. The procedure name is bracketed and parameters use the "@" prefix.
    ''' </summary>
    Private Sub deleteDataForSQL(ByVal sqlconnc As SqlClient.SqlConnection, transac As SqlClient.SqlTransaction)
        Dim flag As String = "C"

        Dim del_cmd As SqlClient.SqlCommand = sqlconnc.CreateCommand
        del_cmd.CommandText = "[AM01_CANCEL]"
        del_cmd.CommandType = CommandType.StoredProcedure
        del_cmd.Transaction = transac
        del_cmd.Parameters.AddWithValue("@P_ACTION", flag)
        del_cmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        del_cmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
        del_cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' The MySQL form of the cancel, identical except for the unbracketed name and the "?"
    ''' parameter prefix.
    ''' </summary>
    Private Sub deleteDataForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction)
        Dim flag As String = "C"

        Dim del_cmd As MySqlCommand = mysqlconnc.CreateCommand
        del_cmd.CommandText = "AM01_CANCEL"
        del_cmd.CommandType = CommandType.StoredProcedure
        del_cmd.Transaction = transac
        del_cmd.Parameters.AddWithValue("?P_ACTION", flag)
        del_cmd.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetGroup.Text & LabelControl2.Text.Trim & tbxAssetNo.Text)
        del_cmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        del_cmd.ExecuteNonQuery()

    End Sub
#End Region

    ''' <summary>
    ''' Recomputes net price only when buy price, calculation price and scrap value are all filled;
    ''' otherwise the previous net price stays. With a calculation price of 100,000 and a scrap
    ''' value of 1, scrap index 0 shows "100,000.000" and any other index shows "99,999.000".
    ''' </summary>
    Private Sub calcNetPrice()
        Dim calcPrice, scrapValue As Decimal
        If tbxBuyPrice.Text <> "" And _
            tbxCalcPrice.Text <> "" And _
            tbxScrapValue.Text <> "" Then

            calcPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            scrapValue = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))
            If rdoScrapFlag.SelectedIndex = 0 Then
                calcPrice = calcPrice
            Else
                calcPrice = calcPrice - scrapValue
            End If
            tbxNetCalcPrice.Text = calcPrice.ToString("N3")
        End If
    End Sub
    ''' <summary>
    ''' Expiry is the buy date plus the life in whole years: a buy date of 15/03/2020 with life 5
    ''' gives 15/03/2025. AddYears moves 29 February to 28 February in a non-leap year. The en-US
    ''' culture fixes how the date is parsed and printed, and an empty buy date or life clears the
    ''' expiry.
    ''' </summary>
    Private Sub getExpDate()

        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then
            Dim expDate As Date = Convert.ToDateTime(g.dateConvert(tbxBuyDate.Text), New System.Globalization.CultureInfo("en-US")).AddYears(tbxLife.Text)
            tbxExpireDate.Text = expDate.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
        Else
            tbxExpireDate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Passes the selected depreciation type's value and the life text to d.getDepreRate and shows
    ''' the result with two decimals. The rate is cleared when life is empty or no type is selected.
    ''' </summary>
    Private Sub getDepreRate()
        If tbxLife.Text <> "" And rdoDepreType.SelectedIndex > -1 Then
            tbxDepreRate.Text = d.getDepreRate(rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value.ToString(), tbxLife.Text).ToString("N2")
        Else
            tbxDepreRate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Puts the form back to a blank new-item state and clears the old status fields, so
    ''' checkChangeStatus lets any first status through. setDepreCtl runs last so that it sees the
    ''' reset radio groups and re-enabled boxes.
    ''' </summary>
    Private Sub formDataClear()

        selectedRow = -1
        _slct_Type = ""
        _slct_Group = ""
        _slct_Location = ""

        ' The status is set before setStatusCtl runs, so the status controls are laid out for
        ' index 0.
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
        imagePath = ""
        tbxBuyPrice.Text = ""
        tbxCalcPrice.Text = ""
        ' Scrap value and the three radio defaults come from application settings. An empty
        ' setting selects index 0; otherwise the setting's text is converted to the index.
        tbxScrapValue.Text = My.Settings.defScrapValue
        tbxNetCalcPrice.Text = ""

        tbxAccDepre.Text = ""
        tbxDepreDate.Text = ""
        tbxDepreRate.Text = ""

        If My.Settings.defDepreType = "" Then
            rdoDepreType.SelectedIndex = 0
        Else
            rdoDepreType.SelectedIndex = My.Settings.defDepreType
        End If

        If My.Settings.defScrapFlag = "" Then
            rdoScrapFlag.SelectedIndex = 0
        Else
            rdoScrapFlag.SelectedIndex = My.Settings.defScrapFlag
        End If

        If My.Settings.defCalcFlag = "" Then
            rdoClacFlag.SelectedIndex = 0
        Else
            rdoClacFlag.SelectedIndex = My.Settings.defCalcFlag
        End If

        tbxACCode.Text = ""
        tbxACCodeName.Text = ""
        tbxDepreACCode.Text = ""
        tbxDepreACCodeName.Text = ""
        tbxAccACCode.Text = ""
        tbxAccACCodeName.Text = ""
        tbxPurchaseCode.Text = ""

        ' Re-enables boxes and buttons that other code may have disabled for a loaded asset.
        tbxBuyDate.Enabled = True
        tbxLife.Enabled = True
        tbxStDate.Enabled = True
        tbxInstallDate.Enabled = True
        tbxBuyPrice.Enabled = True
        tbxCalcPrice.Enabled = True
        rdoDepreType.Enabled = True
        btnSave.Enabled = True
        btnDelete.Enabled = True

        setDepreCtl()


    End Sub

#Region "Month, year"
    ''' <summary>
    ''' Loads the lookups from whichever server My.Settings.selectedServer names. Each branch opens
    ''' its connection, fills the type, group and location tables, binds the three lookups, reads
    ''' the latest processed depreciation period and then closes the connection.
    ''' </summary>
    Public Sub initialData()

        If My.Settings.selectedServer = "SQL Server" Then

            sqlconn.Open()

            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)

            g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)

            g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)

            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")

            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")

            ' Only the group lookup is given a row filter on TYPE_ID and a GROUP_ID sort order;
            ' type and location are bound unfiltered.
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


        ' The asset grid's table is emptied after the lookups load, so the list starts with no
        ' rows.
        assetTable.Clear()

    End Sub


    ''' <summary>
    ''' Reads the most recent period flagged '*' by PROCESS_DATE. The month is padded to two
    ''' characters, so 3 becomes "03", and the year to four. When no row matches, _month and _year
    ''' keep their earlier values. Errors are shown through g.sendError and not passed on.
    ''' </summary>
    Private Sub getLatestDepreDateForSQL(ByVal sqlConnect As SqlClient.SqlConnection)

        Try

            Dim reader As SqlClient.SqlDataReader
            Dim latest_month_year_cmd As SqlClient.SqlCommand = sqlConnect.CreateCommand
            latest_month_year_cmd.CommandText = "SELECT TOP 1 DEPRE_MONTH, DEPRE_YEAR " & _
                                                "FROM ASSET_DEPRE_MONTH_YEAR_HISTORY " & _
                                                "WHERE PROCESS_FLAG = '*' " & _
                                                "ORDER BY PROCESS_DATE DESC"
            reader = latest_month_year_cmd.ExecuteReader
            If reader.Read Then
                _month = reader("DEPRE_MONTH").ToString().PadLeft(2, "0"c)
                _year = reader("DEPRE_YEAR").ToString.PadLeft(4, "0"c)
            End If


        Catch ex As Exception
            g.sendError(ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The MySQL form, using LIMIT 1 instead of TOP 1. Here the year is padded to two characters,
    ''' so a four-digit year comes back unchanged.
    ''' </summary>
    Private Sub getLatestDepreDateForMySQL(ByVal mysqlConnect As MySqlConnection)

        Try

            Dim latest_month_year_cmd As MySqlCommand = mysqlConnect.CreateCommand
            latest_month_year_cmd.CommandText = "SELECT DEPRE_MONTH, DEPRE_YEAR " & _
                                                "FROM ASSET_DEPRE_MONTH_YEAR_HISTORY " & _
                                                "WHERE PROCESS_FLAG = '*' " & _
                                                "ORDER BY PROCESS_DATE DESC " & _
                                                "LIMIT 1 "
            Dim reader As MySqlDataReader = latest_month_year_cmd.ExecuteReader
            If reader.Read Then
                _month = reader("DEPRE_MONTH").ToString().PadLeft(2, "0"c)
                _year = reader("DEPRE_YEAR").ToString.PadLeft(2, "0"c)
            End If


        Catch ex As Exception
            g.sendError(ex.Message)
            Exit Sub
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Compares the newly chosen status index with oldStatus. A refused change shows an error, sets
    ''' the combo back to oldStatus by converting it to an index, and returns False. Moving to 0 is
    ''' refused from 1, 2, 3, 7 or 4. Moving to 4 is refused from 5, 1, 2 or 3. Moving to 5 is
    ''' refused from 1, 2, 3, 7 or 4, and from 0 once a depreciation date is filled. Every other
    ''' pair, including an empty oldStatus, returns True.
    ''' </summary>
    Private Function checkChangeStatus() As Boolean
        If cmbStatus.SelectedIndex = 0 Then
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "7" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค กลับไปเป็นสถานะปกติได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            ElseIf oldStatus = "4" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะหมดอายุการใช้งาน กลับไปเป็นสถานะปกติได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            End If
        ElseIf cmbStatus.SelectedIndex = 4 Then
            If oldStatus = "5" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะรอการติดตั้ง ไปเป็นสถานะหมดอายุการใช้งานได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            ElseIf oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค ไปเป็นสถานะหมดอายุการใช้งานได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            End If
        ElseIf cmbStatus.SelectedIndex = 5 Then
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "7" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะสูญหาย ขาย หรือบริจาค กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            ElseIf oldStatus = "4" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะหมดอายุการใช้งาน กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            ElseIf oldStatus = "0" And tbxDepreDate.Text <> "" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะปกติของทรัพย์สินที่ถูกประมวลไปแล้ว กลับไปเป็นสถานะรอการติดตั้งได้")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            End If
        End If
        Return True
    End Function
End Class
