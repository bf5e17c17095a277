' Copies legacy asset records into the asset database, with one set of routines for MySQL and a
' twin set for SQL Server, all running inside a connection and transaction that the caller
' supplies. For each legacy row, a save routine looks up the depreciation type, status,
' depreciation date, life and status detail. It then calls the item-save stored procedure, which
' returns the new asset code through an output parameter, and uses that code to add or update the
' depreciation record. loadDepreHistory2 fills the shared tempDepreTable with one asset's yearly
' history, and the MySQL save writes whatever that table holds under the new code, so the history
' for the same asset has to be loaded first. The updateOldAsset routines remove from oldAssetTable
' every legacy row whose number already appears as an old asset code in ASSET_ITEM.
Imports DevExpress.XtraGrid.Views.Grid


Imports MySql.Data.MySqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

    Dim _depre_date As String

    ''' <summary>
    ''' Writes one legacy row as a new asset in MySQL in three steps: the item record, then the
    ''' depreciation record keyed by the returned code, then one history record per row of
    ''' tempDepreTable. Every command is enlisted in transac, so the caller's commit or rollback
    ''' covers all three steps together.
    ''' </summary>
    Private Sub saveDataForMySQLAuto(ByVal sqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, ByVal row As DataRow, ByVal groupID As String, ByVal typeID As String, ByVal locID As String)
        Dim action As String = "A"
        Dim id As String
        Dim status_code As String
        Dim status_date As String
        Dim life As String

        'Depre part
        Dim depre_type As String = getDepreType(row("ASSET_NO").ToString.Trim)
        Dim status As String = getStatusFromOldAsset(row("ASSET_NO").ToString.Trim)
        Dim depre_date As String = getDepreDate(row("ASSET_NO").ToString.Trim)

        life = getLifeFromOldAsset(row("ASSET_NO").ToString.Trim, status, depre_type)
        Dim s_status_date As String = getStatusDetail(row("ASSET_NO").ToString.Trim)
        ' getStatusDetail has to return text holding an '@'. For "<date>@<code>", sss(0) is the
        ' date and sss(1) the code. With no '@', sss has one element and sss(1) throws. "@X" gives
        ' an empty date, which is sent as NULL further down.
        Dim sss() As String = s_status_date.Split("@")
        status_date = sss(0)
        status_code = sss(1)

        Dim insertAddCmd As MySqlCommand
        insertAddCmd = sqlconnc.CreateCommand

        insertAddCmd.CommandText = "AM01_SAVE_ITEM_DATA"
        insertAddCmd.CommandType = CommandType.StoredProcedure
        insertAddCmd.Transaction = transac

        'Item part
        insertAddCmd.Parameters.AddWithValue("?P_ACTION", action)
        ' Only the group prefix is sent, e.g. "20001-" for group 20001. The full code is read back
        ' from O_ASSET_CODE after the call runs.
        insertAddCmd.Parameters.AddWithValue("?P_ASSET_CODE", groupID & "-")
        insertAddCmd.Parameters.AddWithValue("?P_ASSET_TYPE", typeID)
        insertAddCmd.Parameters.AddWithValue("?P_ASSET_GROUP", groupID)
        insertAddCmd.Parameters.AddWithValue("?P_ASSET_LOCATION", locID)

        insertAddCmd.Parameters.AddWithValue("?P_RESP_USER_ID", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("?P_AC_CODE", row("ACODE").ToString.Trim)
        insertAddCmd.Parameters.AddWithValue("?P_AC_CODE_DEPRE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("?P_AC_CODE_ACC", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("?P_PURCHASE_CODE", DBNull.Value)

        insertAddCmd.Parameters.AddWithValue("?P_MODEL_THA", row("OBJECT_NAME").ToString.Trim)
        insertAddCmd.Parameters.AddWithValue("?P_MODEL_ENG", row("OBJECT_NAME").ToString.Trim)

        ' OrElse stops CInt from running on an empty string. Empty or "0" sends 1, "3" sends 3,
        ' and text that is not numeric makes CInt throw.
        If row("OBJECT_QTY").ToString.Trim = "" OrElse CInt(row("OBJECT_QTY").ToString.Trim) = 0 Then
            insertAddCmd.Parameters.AddWithValue("?P_QTY", "1")
        Else
            insertAddCmd.Parameters.AddWithValue("?P_QTY", CInt(row("OBJECT_QTY").ToString.Trim))
        End If
        ' Thousands separators are removed so the provider gets a plain number, e.g. "1,250.00"
        ' becomes "1250.00". Any other formatting is passed through as it is.
        insertAddCmd.Parameters.AddWithValue("?P_BUY_PRICE", row("OBJECT_PRICE").ToString.Trim.Replace(",", ""))
        insertAddCmd.Parameters.AddWithValue("?P_CAL_PRICE", row("AMOUNT2").ToString.Trim.Replace(",", ""))

        ' An empty invoice date becomes NULL. Any other value goes through g.dateConvert, so its
        ' format has to be one that method accepts.
        If row("INV_DATE").ToString.Trim = "" Or row("INV_DATE").ToString.Trim.Length = 0 Then
            insertAddCmd.Parameters.AddWithValue("?P_BUY_DATE", DBNull.Value)
        Else
            Dim tmp As String = row("INV_DATE").ToString.Trim
            insertAddCmd.Parameters.AddWithValue("?P_BUY_DATE", g.dateConvert(tmp))
        End If

        insertAddCmd.Parameters.AddWithValue("?P_LIFE", life)
        ' The expire date is worked out from the row and the integer life. Unlike the buy date, it
        ' is always converted and never sent as NULL.
        insertAddCmd.Parameters.AddWithValue("?P_EXPIRE_DATE", g.dateConvert(getExpireDate2(row, CInt(life))))
        insertAddCmd.Parameters.AddWithValue("?P_REFERENCE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("?P_REMARK", row("REM").ToString.Trim)

        ' The image parameter is declared with an explicit LongBlob type, because its NULL value
        ' carries no type for the provider to infer.
        insertAddCmd.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob).Value = DBNull.Value
        insertAddCmd.Parameters.AddWithValue("?P_STATUS", status)

        If status_date = "" Or status_date.Length = 0 Then
            insertAddCmd.Parameters.AddWithValue("?P_STATUS_DATE", DBNull.Value)
        Else
            insertAddCmd.Parameters.AddWithValue("?P_STATUS_DATE", g.dateConvert(status_date))
        End If

        insertAddCmd.Parameters.AddWithValue("?P_STATUS_DETAIL", status_code)
        insertAddCmd.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("?P_CANCEL_FLAG", DBNull.Value)

        'Parameter for Old_asset_code
        insertAddCmd.Parameters.AddWithValue("?P_OLD_ASSET_CODE", row("ASSET_NO").ToString.Trim)

        ' Item and depreciation records are stamped with the fixed user "Admin", while the history
        ' rows below use My.Settings.loginUser.
        insertAddCmd.Parameters.AddWithValue("?P_USER_ID", "Admin")
        ' The output parameter needs a declared size. A code the procedure returns that is longer
        ' than 20 characters will not fit in it.
        insertAddCmd.Parameters.Add("?O_ASSET_CODE", MySqlDbType.VarChar, 20)
        insertAddCmd.Parameters("?O_ASSET_CODE").Direction = ParameterDirection.Output

        insertAddCmd.ExecuteNonQuery()
        ' id is the code every later command in this method is keyed by. It replaces the prefix
        ' sent in P_ASSET_CODE.
        id = insertAddCmd.Parameters("?O_ASSET_CODE").Value

        ' The depreciation procedure is told to add ("A") when ASSET_DEPRE_INFO has no row for the
        ' new code yet, and to update ("U") when it already has one. The check runs inside the
        ' same transaction, so it sees rows written earlier in it.
        If d.isExistForMySQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", id) = False Then
            action = "A"
        Else
            action = "U"
        End If

        Dim insertCmd2 As MySqlCommand = sqlconnc.CreateCommand
        'Depre part
        insertCmd2.CommandText = "AM01_SAVE_DEPRE_DATA"
        insertCmd2.CommandType = CommandType.StoredProcedure
        insertCmd2.Transaction = transac
        insertCmd2.Parameters.AddWithValue("?P_ACTION", action)
        insertCmd2.Parameters.AddWithValue("?P_ASSET_CODE", id)
        insertCmd2.Parameters.AddWithValue("?P_DEPRE_TYPE", depre_type)
        insertCmd2.Parameters.AddWithValue("?P_DEPRE_RATE", row("PERCENT_DEPRE").ToString.Trim)
        ' An empty depreciation date is sent as NULL here. The SQL Server twin sends a fixed date
        ' instead.
        If depre_date = "" Then
            insertCmd2.Parameters.AddWithValue("?P_DEPRE_DATE", DBNull.Value)
        Else
            insertCmd2.Parameters.AddWithValue("?P_DEPRE_DATE", g.dateConvert(depre_date))
        End If

        insertCmd2.Parameters.AddWithValue("?P_DEPRE_TOTAL", getAccDepre())
        insertCmd2.Parameters.AddWithValue("?P_DIV_FLAG", "M")
        insertCmd2.Parameters.AddWithValue("?P_SCRAP_VALUE", row("LAST_AMOUNT").ToString.Trim)
        insertCmd2.Parameters.AddWithValue("?P_SCRAP_FLAG", "IN")
        insertCmd2.Parameters.AddWithValue("?P_TRANS_FLAG", DBNull.Value)
        insertCmd2.Parameters.AddWithValue("?P_USER_ID", "Admin")
        insertCmd2.ExecuteNonQuery()

        ' Each row in tempDepreTable becomes one TR_DEPRE_HISTORY call under the new code. If
        ' loadDepreHistory2 found nothing for this asset, the table is empty and no history is
        ' written.
        If tempDepreTable.Rows.Count > 0 Then
            For i = 0 To tempDepreTable.Rows.Count - 1
                Dim insDepreHist As MySqlCommand = sqlconnc.CreateCommand

                insDepreHist.CommandText = "TR_DEPRE_HISTORY"

                insDepreHist.CommandType = CommandType.StoredProcedure
                insDepreHist.Transaction = transac
                insDepreHist.Parameters.AddWithValue("?P_ASSET_CODE", id)
                ' VB's If() operator needs both branches to share one type, so both are cast to
                ' Object. That lets DBNull and the converted date sit in the same expression. The
                ' buy date is repeated on every history row.
                insDepreHist.Parameters.AddWithValue("?P_BUY_DATE", If(row("INV_DATE").ToString.Trim = "", CObj(DBNull.Value), CObj(g.dateConvert(row("INV_DATE").ToString.Trim))))
                insDepreHist.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
                insDepreHist.Parameters.AddWithValue("?P_CAL_PRICE", row("AMOUNT2").ToString.Trim.Replace(",", ""))
                insDepreHist.Parameters.AddWithValue("?P_DEPRE_YEAR", tempDepreTable.Rows(i)("YEAR").ToString)
                insDepreHist.Parameters.AddWithValue("?P_JAN", tempDepreTable.Rows(i)("JAN_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_FEB", tempDepreTable.Rows(i)("FEB_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_MAR", tempDepreTable.Rows(i)("MAR_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_APR", tempDepreTable.Rows(i)("APR_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_MAY", tempDepreTable.Rows(i)("MAY_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_JUN", tempDepreTable.Rows(i)("JUN_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_JUL", tempDepreTable.Rows(i)("JUL_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_AUG", tempDepreTable.Rows(i)("AUG_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_SEP", tempDepreTable.Rows(i)("SEP_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_OCT", tempDepreTable.Rows(i)("OCT_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_NOV", tempDepreTable.Rows(i)("NOV_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_DEC", tempDepreTable.Rows(i)("DEC_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_ALL_DEPRE", tempDepreTable.Rows(i)("ALL_DEPRE").ToString)
                insDepreHist.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                insDepreHist.ExecuteNonQuery()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Does the same item and depreciation writes for SQL Server, with bracketed procedure names
    ''' and @-prefixed parameters. It writes no history rows itself; transferDepreHistory is the SQL
    ''' Server routine that inserts history.
    ''' </summary>
    Private Sub saveDataForSQLAuto(ByVal sqlconnc As SqlClient.SqlConnection, ByVal transac As SqlClient.SqlTransaction, ByVal row As DataRow, ByVal groupID As String, ByVal typeID As String, ByVal locID As String)
        Dim action As String = "A"
        Dim id As String
        Dim status_code As String
        Dim status_date As String
        Dim life As String

        'Depre part
        Dim depre_type As String = getDepreType(row("ASSET_NO").ToString.Trim)
        Dim status As String = getStatusFromOldAsset(row("ASSET_NO").ToString.Trim)
        Dim depre_date As String = getDepreDate(row("ASSET_NO").ToString.Trim)

        'init life
        life = getLifeFromOldAsset(row("ASSET_NO").ToString.Trim, status, depre_type)

        'init status detail
        Dim s_status_date As String = getStatusDetail(row("ASSET_NO").ToString.Trim)
        Dim sss() As String = s_status_date.Split("@")
        status_date = sss(0)
        status_code = sss(1)

        Dim insertAddCmd As SqlClient.SqlCommand
        insertAddCmd = sqlconnc.CreateCommand

        ' The square brackets are SQL Server identifier quoting and do not change which procedure
        ' is called.
        insertAddCmd.CommandText = "[AM01_SAVE_ITEM_DATA]"
        insertAddCmd.CommandType = CommandType.StoredProcedure
        insertAddCmd.Transaction = transac

        'Item part
        insertAddCmd.Parameters.AddWithValue("@P_ACTION", action)
        insertAddCmd.Parameters.AddWithValue("@P_ASSET_CODE", groupID & "-")
        insertAddCmd.Parameters.AddWithValue("@P_ASSET_TYPE", typeID)
        insertAddCmd.Parameters.AddWithValue("@P_ASSET_GROUP", groupID)
        insertAddCmd.Parameters.AddWithValue("@P_ASSET_LOCATION", locID)

        insertAddCmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("@P_AC_CODE", row("ACODE").ToString.Trim)
        insertAddCmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("@P_AC_CODE_ACC", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("@P_PURCHASE_CODE", DBNull.Value)

        insertAddCmd.Parameters.AddWithValue("@P_MODEL_THA", row("OBJECT_NAME").ToString.Trim)
        insertAddCmd.Parameters.AddWithValue("@P_MODEL_ENG", row("OBJECT_NAME").ToString.Trim)

        If row("OBJECT_QTY").ToString.Trim = "" OrElse CInt(row("OBJECT_QTY").ToString.Trim) = 0 Then
            insertAddCmd.Parameters.AddWithValue("@P_QTY", "1")
        Else
            insertAddCmd.Parameters.AddWithValue("@P_QTY", CInt(row("OBJECT_QTY").ToString.Trim))
        End If

        insertAddCmd.Parameters.AddWithValue("@P_BUY_PRICE", row("OBJECT_PRICE").ToString.Trim.Replace(",", ""))
        insertAddCmd.Parameters.AddWithValue("@P_CAL_PRICE", row("AMOUNT2").ToString.Trim.Replace(",", ""))

        If row("INV_DATE").ToString.Trim = "" Or row("INV_DATE").ToString.Trim.Length = 0 Then
            insertAddCmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
        Else
            Dim tmp As String = row("INV_DATE").ToString.Trim
            insertAddCmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tmp))
        End If

        insertAddCmd.Parameters.AddWithValue("@P_LIFE", life)
        insertAddCmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(getExpireDate2(row, CInt(life))))
        insertAddCmd.Parameters.AddWithValue("@P_REFERENCE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("@P_REMARK", row("REM").ToString.Trim)

        ' The image parameter is declared as SqlDbType.Image, the SQL Server counterpart of the
        ' MySQL LongBlob declaration.
        insertAddCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value
        insertAddCmd.Parameters.AddWithValue("@P_STATUS", status)

        If status_date = "" Or status_date.Length = 0 Then
            insertAddCmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
        Else
            insertAddCmd.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(status_date))
        End If

        insertAddCmd.Parameters.AddWithValue("@P_STATUS_DETAIL", status_code)
        insertAddCmd.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
        insertAddCmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)

        'Parameter for Old_asset_code
        insertAddCmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", row("ASSET_NO").ToString.Trim)

        insertAddCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
        ' The declared size is 20, the same as in the MySQL version.
        insertAddCmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
        insertAddCmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output

        insertAddCmd.ExecuteNonQuery()
        id = insertAddCmd.Parameters("@O_ASSET_CODE").Value


        ' Add or update is chosen the same way as in the MySQL save, by checking ASSET_DEPRE_INFO
        ' for the returned code within transac.
        If d.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", id) = False Then
            action = "A"
        Else
            action = "U"
        End If

        Dim insertCmd2 As SqlClient.SqlCommand = sqlconnc.CreateCommand
        'Depre part
        insertCmd2.CommandText = "[AM01_SAVE_DEPRE_DATA]"
        insertCmd2.CommandType = CommandType.StoredProcedure
        insertCmd2.Transaction = transac
        insertCmd2.Parameters.AddWithValue("@P_ACTION", action)
        insertCmd2.Parameters.AddWithValue("@P_ASSET_CODE", id)
        insertCmd2.Parameters.AddWithValue("@P_DEPRE_TYPE", depre_type)
        insertCmd2.Parameters.AddWithValue("@P_DEPRE_RATE", row("PERCENT_DEPRE").ToString.Trim)
        ' Unlike the MySQL version, an empty depre_date sends a fixed default date instead of
        ' NULL.
        If depre_date = "" Then
            insertCmd2.Parameters.AddWithValue("@P_DEPRE_DATE", "2008-12-31")
        Else
            insertCmd2.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(depre_date))
        End If

        insertCmd2.Parameters.AddWithValue("@P_DEPRE_TOTAL", getAccDepre())
        insertCmd2.Parameters.AddWithValue("@P_DIV_FLAG", "M")
        insertCmd2.Parameters.AddWithValue("@P_SCRAP_VALUE", row("LAST_AMOUNT").ToString.Trim)
        insertCmd2.Parameters.AddWithValue("@P_SCRAP_FLAG", "IN")
        insertCmd2.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
        insertCmd2.Parameters.AddWithValue("@P_USER_ID", "Admin")
        insertCmd2.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Inserts one yearly history row with inline SQL instead of a stored procedure. The same row
    ''' is then summarised into ASSET_DEPRE_INFO_2. Both inserts key on the legacy ASSET_NO, not on
    ''' a code returned by the item procedure, and the row must also carry AMOUNT2, BOY_AMOUNT and
    ''' EOY_AMOUNT.
    ''' </summary>
    Private Sub transferDepreHistory(ByVal sqlconnc As SqlClient.SqlConnection, ByVal transac As SqlClient.SqlTransaction, ByVal row As DataRow)
        Dim year As String = row("YEAR").ToString
        Dim jan As String = row("JAN_DEPRE").ToString
        Dim feb As String = row("FEB_DEPRE").ToString
        Dim mar As String = row("MAR_DEPRE").ToString
        Dim apr As String = row("APR_DEPRE").ToString
        Dim may As String = row("MAY_DEPRE").ToString
        Dim jun As String = row("JUN_DEPRE").ToString
        Dim jul As String = row("JUL_DEPRE").ToString
        Dim aug As String = row("AUG_DEPRE").ToString
        Dim sep As String = row("SEP_DEPRE").ToString
        Dim oct As String = row("OCT_DEPRE").ToString
        Dim nov As String = row("NOV_DEPRE").ToString
        Dim dec As String = row("DEC_DEPRE").ToString
        Dim all_depre As String = row("ALL_DEPRE").ToString
        Dim asset As String = row("ASSET_NO").ToString

        Dim insertCmd As SqlClient.SqlCommand
        insertCmd = sqlconnc.CreateCommand

        ' UPDATE_TIME is filled by the server's GETDATE(), so it is the database clock's time, not
        ' the client's. USER_ID is bracketed as an identifier.
        insertCmd.CommandText = "INSERT INTO ASSET_DEPRE_HISTORY(ASSET_CODE, BUY_DATE, INSTALL_DATE, CAL_PRICE, DEPRE_YEAR,  JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, " & _
                                  "JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE,  ALL_DEPRE, [USER_ID], UPDATE_TIME)  " & _
                                  "VALUES(@P_ASSET_CODE, @P_BUY_DATE, @P_INSTALL_DATE, @P_CAL_PRICE, @P_DEPRE_YEAR,  @P_JAN, @P_FEB, @P_MAR, @P_APR, @P_MAY, @P_JUN, @P_JUL, @P_AUG, @P_SEP, @P_OCT, @P_NOV, @P_DEC,  @P_ALL_DEPRE, @P_USER_ID, GETDATE())"
        insertCmd.Transaction = transac

        insertCmd.Parameters.AddWithValue("@P_ASSET_CODE", asset)
        ' Buy and install dates are always NULL in these history rows, unlike the MySQL path,
        ' which copies the invoice date.
        insertCmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
        insertCmd.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
        ' The price is converted to Decimal here, so a DBNull or non-numeric AMOUNT2 throws before
        ' the insert. The summary insert below passes the same column as text.
        insertCmd.Parameters.AddWithValue("@P_CAL_PRICE", Convert.ToDecimal(row("AMOUNT2")))
        insertCmd.Parameters.AddWithValue("@P_DEPRE_YEAR", year)
        insertCmd.Parameters.AddWithValue("@P_JAN", jan)
        insertCmd.Parameters.AddWithValue("@P_FEB", feb)
        insertCmd.Parameters.AddWithValue("@P_MAR", mar)
        insertCmd.Parameters.AddWithValue("@P_APR", apr)
        insertCmd.Parameters.AddWithValue("@P_MAY", may)
        insertCmd.Parameters.AddWithValue("@P_JUN", jun)
        insertCmd.Parameters.AddWithValue("@P_JUL", jul)
        insertCmd.Parameters.AddWithValue("@P_AUG", aug)
        insertCmd.Parameters.AddWithValue("@P_SEP", sep)
        insertCmd.Parameters.AddWithValue("@P_OCT", oct)
        insertCmd.Parameters.AddWithValue("@P_NOV", nov)
        insertCmd.Parameters.AddWithValue("@P_DEC", dec)
        insertCmd.Parameters.AddWithValue("@P_ALL_DEPRE", all_depre)
        insertCmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
        insertCmd.ExecuteNonQuery()

        ' Runs on the same transaction as the history insert, so a failure in either leaves
        ' neither committed once the caller rolls back.
        Dim depreInfoCmd As SqlClient.SqlCommand = sqlconnc.CreateCommand
        depreInfoCmd.CommandText = "INSERT INTO ASSET_DEPRE_INFO_2(ASSET_CODE, DEPRE_YEAR, CAL_PRICE, ALL_DEPRE, BOY_AMOUNT, EOY_AMOUNT) " & _
                                   " VALUES(@P_ASSET_CODE, @P_DEPRE_YEAR, @P_CAL_PRICE, @P_ALL_DEPRE, @P_BOY_AMOUNT, @P_EOY_AMOUNT)"
        depreInfoCmd.Transaction = transac

        depreInfoCmd.Parameters.AddWithValue("@P_ASSET_CODE", row("ASSET_NO").ToString)
        depreInfoCmd.Parameters.AddWithValue("@P_DEPRE_YEAR", row("YEAR").ToString)
        depreInfoCmd.Parameters.AddWithValue("@P_CAL_PRICE", row("AMOUNT2").ToString)
        depreInfoCmd.Parameters.AddWithValue("@P_ALL_DEPRE", row("ALL_DEPRE").ToString)
        depreInfoCmd.Parameters.AddWithValue("@P_BOY_AMOUNT", row("BOY_AMOUNT").ToString)
        depreInfoCmd.Parameters.AddWithValue("@P_EOY_AMOUNT", row("EOY_AMOUNT").ToString)
        depreInfoCmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Replaces tempDepreTable's contents with the history rows for one asset, sorted by YEAR
    ''' ascending. The table is cleared first, so rows from a previous asset never carry over. If
    ''' nothing matches, it stays empty.
    ''' </summary>
    Private Sub loadDepreHistory2(ByVal assetNo As String)
        ' Single quotes are doubled for the DataTable filter syntax, e.g. A'1 becomes 'A''1'. That
        ' way a quote in an asset number cannot end the literal early.
        Dim rows() As DataRow = depreHistTable.Select("ASSET_NO = '" & Replace(assetNo, "'", "''") & "' ", "YEAR ASC")
        tempDepreTable.Clear()

        If rows.Length > 0 Then
            Dim row1 As DataRow
            For i = 0 To rows.Length - 1
                ' Each value is copied as its ToString text, so the history commands receive
                ' strings, and a DBNull source becomes an empty string.
                row1 = tempDepreTable.NewRow
                row1("ASSET_NO") = rows(i)("ASSET_NO").ToString
                row1("YEAR") = rows(i)("YEAR").ToString
                row1("JAN_DEPRE") = rows(i)("JAN_DEPRE").ToString
                row1("FEB_DEPRE") = rows(i)("FEB_DEPRE").ToString
                row1("MAR_DEPRE") = rows(i)("MAR_DEPRE").ToString
                row1("APR_DEPRE") = rows(i)("APR_DEPRE").ToString
                row1("MAY_DEPRE") = rows(i)("MAY_DEPRE").ToString
                row1("JUN_DEPRE") = rows(i)("JUN_DEPRE").ToString
                row1("JUL_DEPRE") = rows(i)("JUL_DEPRE").ToString
                row1("AUG_DEPRE") = rows(i)("AUG_DEPRE").ToString
                row1("SEP_DEPRE") = rows(i)("SEP_DEPRE").ToString
                row1("OCT_DEPRE") = rows(i)("OCT_DEPRE").ToString
                row1("NOV_DEPRE") = rows(i)("NOV_DEPRE").ToString
                row1("DEC_DEPRE") = rows(i)("DEC_DEPRE").ToString
                row1("ALL_DEPRE") = rows(i)("ALL_DEPRE").ToString

                tempDepreTable.Rows.Add(row1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list of already imported old codes from ASSET_ITEM. It then drops the matching
    ''' legacy rows from oldAssetTable, so they are not offered for transfer again.
    ''' </summary>
    Private Sub updateOldAssetSQL(ByVal sqlconnect As SqlClient.SqlConnection)

        ' The table is cleared before filling. If the query fails, the error is reported and the
        ' table stays empty or partly filled, so the loop then removes fewer rows or none.
        importedOldAssetTable.Clear()
        Try
            Dim impOldAssetCmd As SqlClient.SqlCommand = sqlconnect.CreateCommand
            ' The column is aliased to OLD_ASSET_NO, which is the name the Select filter below
            ' looks up.
            impOldAssetCmd.CommandText = "SELECT OLD_ASSET_CODE OLD_ASSET_NO FROM ASSET_ITEM ORDER BY OLD_ASSET_CODE ASC"

            Dim impOldAssetDap As New SqlClient.SqlDataAdapter
            impOldAssetDap.SelectCommand = impOldAssetCmd
            impOldAssetDap.Fill(importedOldAssetTable)

        Catch ex As Exception
            g.sendError(ex.Message)
        End Try

        ' The loop walks backwards so that removing a row does not shift the indexes still to be
        ' visited.
        For i = oldAssetTable.Rows.Count - 1 To 0 Step -1
            Dim oldAsset As String = oldAssetTable.Rows(i)("ASSET_NO").ToString
            Dim impAssetRow() As DataRow = importedOldAssetTable.Select("OLD_ASSET_NO = '" & oldAsset.Replace("'", "''") & "'", "")

            If impAssetRow.Length > 0 Then
                Dim rmRows() As DataRow = oldAssetTable.Select("ASSET_NO = '" & oldAsset.Replace("'", "''") & "'", "")
                ' A row is removed only when its ASSET_NO occurs exactly once. If two legacy rows
                ' share a number, both stay in the table even when that number was imported.
                If rmRows.Length = 1 Then
                    oldAssetTable.Rows.Remove(rmRows(0))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The MySQL counterpart of updateOldAssetSQL, with the same query, the same error handling and
    ''' the same backward removal loop.
    ''' </summary>
    Private Sub updateOldAssetMySQL(ByVal sqlconnect As MySqlConnection)

        importedOldAssetTable.Clear()
        Try
            Dim impOldAssetCmd As MySqlCommand = sqlconnect.CreateCommand
            impOldAssetCmd.CommandText = "SELECT OLD_ASSET_CODE OLD_ASSET_NO FROM ASSET_ITEM ORDER BY OLD_ASSET_CODE ASC"

            Dim impOldAssetDap As New MySqlDataAdapter
            impOldAssetDap.SelectCommand = impOldAssetCmd
            impOldAssetDap.Fill(importedOldAssetTable)

        Catch ex As Exception
            g.sendError(ex.Message)
        End Try

        For i = oldAssetTable.Rows.Count - 1 To 0 Step -1
            Dim oldAsset As String = oldAssetTable.Rows(i)("ASSET_NO").ToString
            Dim impAssetRow() As DataRow = importedOldAssetTable.Select("OLD_ASSET_NO = '" & oldAsset.Replace("'", "''") & "'", "")

            If impAssetRow.Length > 0 Then
                Dim rmRows() As DataRow = oldAssetTable.Select("ASSET_NO = '" & oldAsset.Replace("'", "''") & "'", "")
                If rmRows.Length = 1 Then
                    oldAssetTable.Rows.Remove(rmRows(0))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps a legacy account code to an asset type id, e.g. "13510" gives "4". Any code not listed,
    ''' including one with stray spaces, returns an empty string.
    ''' </summary>
    Private Function getAssetType(ByVal ACODE As String) As String
        getAssetType = ""
        Select Case ACODE
            Case "13210" : getAssetType = "2"
            Case "13310" : getAssetType = "3"
            Case "13510" : getAssetType = "4"
            Case "13610" : getAssetType = "5"
            Case "13710" : getAssetType = "6"
            Case "13711" : getAssetType = "7"
        End Select
    End Function


    ''' <summary>
    ''' Maps the same account codes to a default group id, e.g. "13210" gives "20001", which the
    ''' save routines would send as the prefix "20001-". Unlisted codes return an empty string.
    ''' </summary>
    Private Function getDefaultGroupID(ByVal acode As String) As String
        getDefaultGroupID = ""
        Select Case (acode)
            Case "13210" : getDefaultGroupID = "20001"
            Case "13310" : getDefaultGroupID = "30002"
            Case "13510" : getDefaultGroupID = "40259"
            Case "13610" : getDefaultGroupID = "50028"
            Case "13710" : getDefaultGroupID = "60252"
            Case "13711" : getDefaultGroupID = "70044"
        End Select
    End Function

    ''' <summary>
    ''' The label counts rows in oldAssetTable, so after the updateOldAsset routines remove rows it
    ''' shows the remaining total. Update() repaints the label immediately, without waiting for the
    ''' next paint message.
    ''' </summary>
    Private Sub GridView1_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.RowCountChanged
        lblTotalOldRec.Text = "ทั้งหมด " + oldAssetTable.Rows.Count.ToString + " รายการ"
        lblTotalOldRec.Update()
    End Sub
End Class
