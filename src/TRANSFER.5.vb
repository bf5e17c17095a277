' Copies asset records from an old data set into the asset tables, on either a MySQL or a SQL
' Server connection, inside a transaction the caller passes in. For one old row, the two save
' routines look up the depreciation type, status, life and dates by old asset number. They then
' run a stored procedure that creates the item and returns its new code, and save depreciation
' data under that code. The MySQL path also writes one history row per year from tempDepreTable,
' which loadDepreHistory2 fills for one asset, while transferDepreHistory inserts history directly
' on SQL Server. The updateOldAsset routines drop already-imported rows from oldAssetTable, and
' the grid handler keeps the count label current.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient


Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

#Region "Save Data Section"
    ''' <summary>
    ''' Saves one old asset on MySQL: the item first, then its depreciation data, then its yearly
    ''' history. Every command is enlisted in transac, so a failure at any step can be rolled back
    ''' together by the caller. Only the steps after the item procedure can use the new asset code,
    ''' because that code exists only once the procedure has returned it.
    ''' </summary>
    Private Sub saveDataForMySQLAuto(ByVal sqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, ByVal row As DataRow, ByVal groupID As String, ByVal typeID As String, ByVal locID As String)
        Dim action_flag As String = "A"
        ' All four lookups and getStatusDetail below are keyed on the trimmed ASSET_NO, so padding
        ' in the source column does not stop a match.
        Dim depreType As String = getDepreType(row.Item("ASSET_NO").ToString.Trim)
        Dim assetStatus As String = getStatusFromOldAsset(row.Item("ASSET_NO").ToString.Trim)
        Dim depreDate As String = getDepreDate(row.Item("ASSET_NO").ToString.Trim)
        ' life depends on the status and depreciation type found just above, so those lookups must
        ' run first.
        Dim life As String = getLifeFromOldAsset(row.Item("ASSET_NO").ToString.Trim, assetStatus, depreType)

        Dim statusDetail As String = getStatusDetail(row.Item("ASSET_NO").ToString.Trim)
        Dim statusDate, statusDetailForSave As String
        ' statusDetail must contain an '@': the part before it is the status date and the part
        ' after it is the detail text. With no '@', temp(1) throws IndexOutOfRangeException and
        ' the row is not saved. For example "x@y" gives the date "x" and the detail "y".
        Dim temp As String() = statusDetail.Split("@"c)
        statusDate = temp(0)
        statusDetailForSave = temp(1)

        Dim newAssetCode As String

        ''save item data
        Dim comm As MySqlCommand = sqlconnc.CreateCommand
        ' Called with action "A", so each call asks the procedure to add a new item rather than
        ' update one.
        comm.CommandText = "AM01_SAVE_ITEM_DATA"
        comm.CommandType = CommandType.StoredProcedure
        comm.Transaction = transac

        comm.Parameters.AddWithValue("?P_ACTION", action_flag)
        ' Only the group prefix is sent, for example "20001-" for group "20001". The full code is
        ' read back from ?O_ASSET_CODE after execution.
        comm.Parameters.AddWithValue("?P_ASSET_CODE", groupID + "-")
        comm.Parameters.AddWithValue("?P_ASSET_TYPE", typeID)
        comm.Parameters.AddWithValue("?P_ASSET_GROUP", groupID)
        comm.Parameters.AddWithValue("?P_ASSET_LOCATION", locID)
        comm.Parameters.AddWithValue("?P_RESP_USER_ID", DBNull.Value)
        comm.Parameters.AddWithValue("?P_AC_CODE", row.Item("ACODE").ToString.Trim)
        comm.Parameters.AddWithValue("?P_AC_CODE_DEPRE", DBNull.Value)
        comm.Parameters.AddWithValue("?P_AC_CODE_ACC", DBNull.Value)
        comm.Parameters.AddWithValue("?P_PURCHASE_CODE", DBNull.Value)
        comm.Parameters.AddWithValue("?P_MODEL_THA", row.Item("OBJECT_NAME").ToString.Trim)
        comm.Parameters.AddWithValue("?P_MODEL_ENG", row.Item("OBJECT_NAME").ToString.Trim)

        ' A blank or zero quantity is stored as 1. A non-numeric value makes CInt throw
        ' InvalidCastException. OrElse matters here, because it keeps CInt from running on a blank
        ' string.
        If row.Item("OBJECT_QTY").ToString.Trim = "" OrElse CInt(row.Item("OBJECT_QTY").ToString.Trim) = 0 Then
            comm.Parameters.AddWithValue("?P_QTY", "1")
        Else
            comm.Parameters.AddWithValue("?P_QTY", CInt(row.Item("OBJECT_QTY").ToString.Trim))
        End If

        ' Thousands separators are stripped so that a value such as "1,250.00" reaches the
        ' procedure as "1250.00".
        comm.Parameters.AddWithValue("?P_BUY_PRICE", row.Item("OBJECT_PRICE").ToString.Trim.Replace(",", ""))

        comm.Parameters.AddWithValue("?P_CAL_PRICE", row.Item("AMOUNT2").ToString.Trim.Replace(",", ""))

        ' A blank invoice date is sent as a database null and is not passed through g.dateConvert.
        If row.Item("INV_DATE").ToString.Trim = "" Or row.Item("INV_DATE").ToString.Trim.Length = 0 Then
            comm.Parameters.AddWithValue("?P_BUY_DATE", DBNull.Value)
        Else
            comm.Parameters.AddWithValue("?P_BUY_DATE", g.dateConvert(row.Item("INV_DATE").ToString.Trim))
        End If

        comm.Parameters.AddWithValue("?P_LIFE", life)

        ' CInt(life) throws if the life lookup returned a non-integer string, so life must be a
        ' whole number here.
        comm.Parameters.AddWithValue("?P_EXPIRE_DATE", g.dateConvert(getExpireDate2(row, CInt(life))))
        comm.Parameters.AddWithValue("?P_REFERENCE", DBNull.Value)
        comm.Parameters.AddWithValue("?P_REMARK", row.Item("REM").ToString.Trim)
        ' The image parameter is given an explicit LongBlob type, because a DBNull value alone
        ' gives AddWithValue no type to infer.
        comm.Parameters.Add("?P_IMAGE", MySqlDbType.LongBlob).Value = DBNull.Value
        comm.Parameters.AddWithValue("?P_STATUS", assetStatus)

        If statusDate = "" Or statusDate.Length = 0 Then
            comm.Parameters.AddWithValue("?P_STATUS_DATE", DBNull.Value)
        Else
            comm.Parameters.AddWithValue("?P_STATUS_DATE", g.dateConvert(statusDate))
        End If

        comm.Parameters.AddWithValue("?P_STATUS_DETAIL", statusDetailForSave)
        comm.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
        comm.Parameters.AddWithValue("?P_CANCEL_FLAG", DBNull.Value)

        comm.Parameters.AddWithValue("?P_OLD_ASSET_CODE", row.Item("ASSET_NO").ToString.Trim)
        comm.Parameters.AddWithValue("?P_USER_ID", "Admin")

        ' The 20-character output parameter must be added before ExecuteNonQuery so it can receive
        ' the code the procedure assigns.
        comm.Parameters.Add("?O_ASSET_CODE", MySqlDbType.VarChar, 20)
        comm.Parameters("?O_ASSET_CODE").Direction = ParameterDirection.Output
        comm.ExecuteNonQuery()
        ' newAssetCode keys every later write in this method.
        newAssetCode = CStr(comm.Parameters("?O_ASSET_CODE").Value)

        ' The depreciation save becomes an update ("U") when the check on ASSET_DEPRE_INFO for the
        ' new code returns True, and an add ("A") otherwise.
        If d.isExistForMySQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", newAssetCode) = False Then
            action_flag = "A"
        Else
            action_flag = "U"
        End If

        Dim comm2 As MySqlCommand = sqlconnc.CreateCommand
        comm2.CommandText = "AM01_SAVE_DEPRE_DATA"
        comm2.CommandType = CommandType.StoredProcedure
        comm2.Transaction = transac

        comm2.Parameters.AddWithValue("?P_ACTION", action_flag)
        comm2.Parameters.AddWithValue("?P_ASSET_CODE", newAssetCode)
        comm2.Parameters.AddWithValue("?P_DEPRE_TYPE", depreType)
        ' The rate is passed as the raw trimmed text, without the comma stripping used for the
        ' prices.
        comm2.Parameters.AddWithValue("?P_DEPRE_RATE", row.Item("PERCENT_DEPRE").ToString.Trim)

        ' The form field _depre_date, not the local depreDate, decides whether a null is sent.
        ' When it is not empty, the local depreDate goes through g.dateConvert.
        If _depre_date = "" Then
            comm2.Parameters.AddWithValue("?P_DEPRE_DATE", DBNull.Value)
        Else
            comm2.Parameters.AddWithValue("?P_DEPRE_DATE", g.dateConvert(depreDate))
        End If

        ' getAccDepre takes no row argument, so the accumulated depreciation it returns comes from
        ' state outside this row.
        comm2.Parameters.AddWithValue("?P_DEPRE_TOTAL", getAccDepre())
        comm2.Parameters.AddWithValue("?P_DIV_FLAG", "M")
        comm2.Parameters.AddWithValue("?P_SCRAP_VALUE", row.Item("LAST_AMOUNT").ToString.Trim)
        comm2.Parameters.AddWithValue("?P_SCRAP_FLAG", "IN")
        comm2.Parameters.AddWithValue("?P_TRANS_FLAG", DBNull.Value)
        comm2.Parameters.AddWithValue("?P_USER_ID", "Admin")

        comm2.ExecuteNonQuery()

        ' tempDepreTable holds whatever loadDepreHistory2 last loaded. If it is empty, no history
        ' is written for this asset.
        If tempDepreTable.Rows.Count > 0 Then
            For i As Integer = 0 To tempDepreTable.Rows.Count - 1
                Dim comm3 As MySqlCommand = sqlconnc.CreateCommand
                comm3.CommandText = "TR_DEPRE_HISTORY"
                comm3.CommandType = CommandType.StoredProcedure
                comm3.Transaction = transac

                comm3.Parameters.AddWithValue("?P_ASSET_CODE", newAssetCode)
                ' The buy date repeats the blank-to-null rule used for ?P_BUY_DATE. CObj gives
                ' both branches of If the same type.
                comm3.Parameters.AddWithValue("?P_BUY_DATE", If(row.Item("INV_DATE").ToString.Trim = "", CObj(DBNull.Value), CObj(g.dateConvert(row.Item("INV_DATE").ToString.Trim))))
                comm3.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
                comm3.Parameters.AddWithValue("?P_CAL_PRICE", row.Item("AMOUNT2").ToString.Trim.Replace(",", ""))
                comm3.Parameters.AddWithValue("?P_DEPRE_YEAR", tempDepreTable.Rows.Item(i).Item("YEAR").ToString)
                comm3.Parameters.AddWithValue("?P_JAN", tempDepreTable.Rows.Item(i).Item("JAN_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_FEB", tempDepreTable.Rows.Item(i).Item("FEB_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_MAR", tempDepreTable.Rows.Item(i).Item("MAR_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_APR", tempDepreTable.Rows.Item(i).Item("APR_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_MAY", tempDepreTable.Rows.Item(i).Item("MAY_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_JUN", tempDepreTable.Rows.Item(i).Item("JUN_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_JUL", tempDepreTable.Rows.Item(i).Item("JUL_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_AUG", tempDepreTable.Rows.Item(i).Item("AUG_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_SEP", tempDepreTable.Rows.Item(i).Item("SEP_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_OCT", tempDepreTable.Rows.Item(i).Item("OCT_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_NOV", tempDepreTable.Rows.Item(i).Item("NOV_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_DEC", tempDepreTable.Rows.Item(i).Item("DEC_DEPRE").ToString)
                comm3.Parameters.AddWithValue("?P_ALL_DEPRE", tempDepreTable.Rows.Item(i).Item("ALL_DEPRE").ToString)
                ' History rows record My.Settings.loginUser, while the item and depreciation saves
                ' above record the fixed "Admin".
                comm3.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                comm3.ExecuteNonQuery()
            Next
        End If
    End Sub

    ''' <summary>
    ''' SQL Server counterpart of saveDataForMySQLAuto, with the same lookups, parameters and action
    ''' flags. It does not write history rows from tempDepreTable. That is done by
    ''' transferDepreHistory, one row at a time.
    ''' </summary>
    Private Sub saveDataForSQLAuto(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, ByVal row As DataRow, ByVal groupID As String, ByVal typeID As String, ByVal locID As String)
        Dim action_flag As String = "A"
        Dim depreType As String = getDepreType(row.Item("ASSET_NO").ToString.Trim)
        Dim assetStatus As String = getStatusFromOldAsset(row.Item("ASSET_NO").ToString.Trim)
        Dim depreDate As String = getDepreDate(row.Item("ASSET_NO").ToString.Trim)

        Dim life As String = getLifeFromOldAsset(row.Item("ASSET_NO").ToString.Trim, assetStatus, depreType)

        Dim statusDetail As String = getStatusDetail(row.Item("ASSET_NO").ToString.Trim)
        Dim statusDate, statusDetailForSave As String
        ' The same '@' rule applies: a status detail without it makes temp(1) throw.
        Dim temp As String() = statusDetail.Split("@"c)
        statusDate = temp(0)
        statusDetailForSave = temp(1)

        Dim newAssetCode As String

        ''save item data
        Dim comm As SqlCommand = sqlconnc.CreateCommand
        ' The procedure name is bracketed for SQL Server, and all parameter names use the '@'
        ' prefix instead of MySQL's '?'.
        comm.CommandText = "[AM01_SAVE_ITEM_DATA]"
        comm.CommandType = CommandType.StoredProcedure
        comm.Transaction = transac

        comm.Parameters.AddWithValue("@P_ACTION", action_flag)
        comm.Parameters.AddWithValue("@P_ASSET_CODE", groupID + "-")
        comm.Parameters.AddWithValue("@P_ASSET_TYPE", typeID)
        comm.Parameters.AddWithValue("@P_ASSET_GROUP", groupID)
        comm.Parameters.AddWithValue("@P_ASSET_LOCATION", locID)
        comm.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
        comm.Parameters.AddWithValue("@P_AC_CODE", row.Item("ACODE").ToString.Trim)
        comm.Parameters.AddWithValue("@P_AC_CODE_DEPRE", DBNull.Value)
        comm.Parameters.AddWithValue("@P_AC_CODE_ACC", DBNull.Value)
        comm.Parameters.AddWithValue("@P_PURCHASE_CODE", DBNull.Value)
        comm.Parameters.AddWithValue("@P_MODEL_THA", row.Item("OBJECT_NAME").ToString.Trim)
        comm.Parameters.AddWithValue("@P_MODEL_ENG", row.Item("OBJECT_NAME").ToString.Trim)

        ' A blank or zero quantity becomes 1, and non-numeric text throws in CInt.
        If row.Item("OBJECT_QTY").ToString.Trim = "" OrElse CInt(row.Item("OBJECT_QTY").ToString.Trim) = 0 Then
            comm.Parameters.AddWithValue("@P_QTY", "1")
        Else
            comm.Parameters.AddWithValue("@P_QTY", CInt(row.Item("OBJECT_QTY").ToString.Trim))
        End If

        comm.Parameters.AddWithValue("@P_BUY_PRICE", row.Item("OBJECT_PRICE").ToString.Trim.Replace(",", ""))

        comm.Parameters.AddWithValue("@P_CAL_PRICE", row.Item("AMOUNT2").ToString.Trim.Replace(",", ""))

        If row.Item("INV_DATE").ToString.Trim = "" Or row.Item("INV_DATE").ToString.Trim.Length = 0 Then
            comm.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
        Else
            comm.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(row.Item("INV_DATE").ToString.Trim))
        End If

        comm.Parameters.AddWithValue("@P_LIFE", life)

        comm.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(getExpireDate2(row, CInt(life))))
        comm.Parameters.AddWithValue("@P_REFERENCE", DBNull.Value)
        comm.Parameters.AddWithValue("@P_REMARK", row.Item("REM").ToString.Trim)
        ' SqlDbType.Image is set explicitly so the null value is typed for the image column.
        comm.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value

        comm.Parameters.AddWithValue("@P_STATUS", assetStatus)

        If statusDate = "" Or statusDate.Length = 0 Then
            comm.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
        Else
            comm.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(statusDate))
        End If

        comm.Parameters.AddWithValue("@P_STATUS_DETAIL", statusDetailForSave)
        comm.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
        comm.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)

        comm.Parameters.AddWithValue("@P_OLD_ASSET_CODE", row.Item("ASSET_NO").ToString.Trim)
        comm.Parameters.AddWithValue("@P_USER_ID", "Admin")

        comm.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
        comm.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output
        comm.ExecuteNonQuery()
        ' The new code returned by the procedure is what ASSET_DEPRE_INFO is checked and saved
        ' under.
        newAssetCode = CStr(comm.Parameters("@O_ASSET_CODE").Value)

        If d.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", newAssetCode) = False Then
            action_flag = "A"
        Else
            action_flag = "U"
        End If

        Dim comm2 As SqlCommand = sqlconnc.CreateCommand
        comm2.CommandText = "[AM01_SAVE_DEPRE_DATA]"
        comm2.CommandType = CommandType.StoredProcedure
        comm2.Transaction = transac

        comm2.Parameters.AddWithValue("@P_ACTION", action_flag)
        comm2.Parameters.AddWithValue("@P_ASSET_CODE", newAssetCode)
        comm2.Parameters.AddWithValue("@P_DEPRE_TYPE", depreType)
        comm2.Parameters.AddWithValue("@P_DEPRE_RATE", row.Item("PERCENT_DEPRE").ToString.Trim)

        ' Unlike the MySQL path, an empty _depre_date sends a fixed literal date instead of a
        ' null.
        If _depre_date = "" Then
            comm2.Parameters.AddWithValue("@P_DEPRE_DATE", "2008-12-31")
        Else
            comm2.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(depreDate))
        End If

        comm2.Parameters.AddWithValue("@P_DEPRE_TOTAL", getAccDepre())
        comm2.Parameters.AddWithValue("@P_DIV_FLAG", "M")
        comm2.Parameters.AddWithValue("@P_SCRAP_VALUE", row.Item("LAST_AMOUNT").ToString.Trim)
        comm2.Parameters.AddWithValue("@P_SCRAP_FLAG", "IN")
        comm2.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
        comm2.Parameters.AddWithValue("@P_USER_ID", "Admin")

        comm2.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Inserts one depreciation-history row and one yearly summary row for an old asset, taking all
    ''' values from the given row. Both inserts run in transac. The asset code written is the old
    ''' ASSET_NO from the row, not a code returned by the item procedure.
    ''' </summary>
    Private Sub transferDepreHistory(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, ByVal row As DataRow)
        Dim year, jan, feb, mar, apr, may, jun, jul, aug, sep, oct, nov, dec, allDepre, asset_code As String

        year = row.Item("YEAR").ToString
        jan = row.Item("JAN_DEPRE").ToString
        feb = row.Item("FEB_DEPRE").ToString
        mar = row.Item("MAR_DEPRE").ToString
        apr = row.Item("APR_DEPRE").ToString
        may = row.Item("MAY_DEPRE").ToString
        jun = row.Item("JUN_DEPRE").ToString
        jul = row.Item("JUL_DEPRE").ToString
        aug = row.Item("AUG_DEPRE").ToString
        sep = row.Item("SEP_DEPRE").ToString
        oct = row.Item("OCT_DEPRE").ToString
        nov = row.Item("NOV_DEPRE").ToString
        dec = row.Item("DEC_DEPRE").ToString
        allDepre = row.Item("ALL_DEPRE").ToString

        asset_code = row.Item("ASSET_NO").ToString

        Dim comm As SqlCommand = sqlconnc.CreateCommand
        ' UPDATE_TIME is filled by the server's GETDATE(). USER_ID is bracketed in the column
        ' list.
        comm.CommandText = "INSERT INTO ASSET_DEPRE_HISTORY(ASSET_CODE, " & _
                    "BUY_DATE, INSTALL_DATE, CAL_PRICE, DEPRE_YEAR, " & _
                    " JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, " & _
                    " ALL_DEPRE, [USER_ID], UPDATE_TIME) " & _
                    " VALUES(@P_ASSET_CODE, @P_BUY_DATE, @P_INSTALL_DATE, @P_CAL_PRICE, @P_DEPRE_YEAR, " & _
                    " @P_JAN, @P_FEB, @P_MAR, @P_APR, @P_MAY, @P_JUN, @P_JUL, @P_AUG, @P_SEP, @P_OCT, @P_NOV, @P_DEC, " & _
                    " @P_ALL_DEPRE, @P_USER_ID, GETDATE())"

        comm.Transaction = transac

        comm.Parameters.AddWithValue("@P_ASSET_CODE", asset_code)
        ' The purchase and install dates are always null in history rows written by this method.
        comm.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
        comm.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
        ' The price is converted to Decimal for this insert, so a null or non-numeric AMOUNT2
        ' throws here. The summary insert below passes the same value as text.
        comm.Parameters.AddWithValue("@P_CAL_PRICE", Convert.ToDecimal(row.Item("AMOUNT2")))
        comm.Parameters.AddWithValue("@P_DEPRE_YEAR", year)
        comm.Parameters.AddWithValue("@P_JAN", jan)
        comm.Parameters.AddWithValue("@P_FEB", feb)
        comm.Parameters.AddWithValue("@P_MAR", mar)
        comm.Parameters.AddWithValue("@P_APR", apr)
        comm.Parameters.AddWithValue("@P_MAY", may)
        comm.Parameters.AddWithValue("@P_JUN", jun)
        comm.Parameters.AddWithValue("@P_JUL", jul)
        comm.Parameters.AddWithValue("@P_AUG", aug)
        comm.Parameters.AddWithValue("@P_SEP", sep)
        comm.Parameters.AddWithValue("@P_OCT", oct)
        comm.Parameters.AddWithValue("@P_NOV", nov)
        comm.Parameters.AddWithValue("@P_DEC", dec)
        comm.Parameters.AddWithValue("@P_ALL_DEPRE", allDepre)
        comm.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
        comm.ExecuteNonQuery()

        Dim comm2 As SqlCommand = sqlconnc.CreateCommand
        ' The yearly summary stores the beginning- and end-of-year amounts straight from the row's
        ' BOY_AMOUNT and EOY_AMOUNT columns.
        comm2.CommandText = "INSERT INTO ASSET_DEPRE_INFO_2(ASSET_CODE, " & _
                    "DEPRE_YEAR, CAL_PRICE, ALL_DEPRE, BOY_AMOUNT, EOY_AMOUNT) " & _
                    " VALUES(@P_ASSET_CODE, @P_DEPRE_YEAR, @P_CAL_PRICE, @P_ALL_DEPRE, " & _
                    "@P_BOY_AMOUNT, @P_EOY_AMOUNT)"
        comm2.Transaction = transac
        comm2.Parameters.AddWithValue("@P_ASSET_CODE", row.Item("ASSET_NO").ToString)
        comm2.Parameters.AddWithValue("@P_DEPRE_YEAR", row.Item("YEAR").ToString)
        comm2.Parameters.AddWithValue("@P_CAL_PRICE", row.Item("AMOUNT2").ToString)
        comm2.Parameters.AddWithValue("@P_ALL_DEPRE", row.Item("ALL_DEPRE").ToString)
        comm2.Parameters.AddWithValue("@P_BOY_AMOUNT", row.Item("BOY_AMOUNT").ToString)
        comm2.Parameters.AddWithValue("@P_EOY_AMOUNT", row.Item("EOY_AMOUNT").ToString)
        comm2.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Rebuilds tempDepreTable with the history rows of one asset, in ascending YEAR order. The
    ''' method always clears the table first, so an asset with no history leaves it empty and no
    ''' rows from a previous asset carry over.
    ''' </summary>
    Private Sub loadDepreHistory2(ByVal assetNo As String)
        Dim row As DataRow
        ' Single quotes are doubled so the filter expression stays valid, for example "A'1"
        ' becomes "A''1".
        Dim target As DataRow() = depreHistTable.Select("ASSET_NO = '" & Replace(assetNo, "'", "''") & "' ", "YEAR ASC")
        tempDepreTable.Clear()
        If target.Length > 0 Then
            For i As Integer = 0 To target.Length - 1
                row = tempDepreTable.NewRow
                row.Item("ASSET_NO") = target(i).Item("ASSET_NO").ToString
                row.Item("YEAR") = target(i).Item("YEAR").ToString
                row.Item("JAN_DEPRE") = target(i).Item("JAN_DEPRE").ToString
                row.Item("FEB_DEPRE") = target(i).Item("FEB_DEPRE").ToString
                row.Item("MAR_DEPRE") = target(i).Item("MAR_DEPRE").ToString
                row.Item("APR_DEPRE") = target(i).Item("APR_DEPRE").ToString
                row.Item("MAY_DEPRE") = target(i).Item("MAY_DEPRE").ToString
                row.Item("JUN_DEPRE") = target(i).Item("JUN_DEPRE").ToString
                row.Item("JUL_DEPRE") = target(i).Item("JUL_DEPRE").ToString
                row.Item("AUG_DEPRE") = target(i).Item("AUG_DEPRE").ToString
                row.Item("SEP_DEPRE") = target(i).Item("SEP_DEPRE").ToString
                row.Item("OCT_DEPRE") = target(i).Item("OCT_DEPRE").ToString
                row.Item("NOV_DEPRE") = target(i).Item("NOV_DEPRE").ToString
                row.Item("DEC_DEPRE") = target(i).Item("DEC_DEPRE").ToString
                row.Item("ALL_DEPRE") = target(i).Item("ALL_DEPRE").ToString

                tempDepreTable.Rows.Add(row)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list of old codes already present in ASSET_ITEM, then removes those assets from
    ''' oldAssetTable so they are not offered for transfer again.
    ''' </summary>
    Private Sub updateOldAssetSQL(ByVal sqlconnect As SqlConnection)
        importedOldAssetTable.Clear()
        Try
            Dim comm As SqlCommand = sqlconnect.CreateCommand
            ' OLD_ASSET_CODE is aliased to OLD_ASSET_NO, and the filter in the loop below depends
            ' on that column name.
            comm.CommandText = "SELECT OLD_ASSET_CODE OLD_ASSET_NO FROM ASSET_ITEM ORDER BY OLD_ASSET_CODE ASC"
            Dim adap As New SqlDataAdapter
            adap.SelectCommand = comm
            adap.Fill(importedOldAssetTable)
        Catch ex As Exception
            ' If the query fails, the error is passed to g.sendError, and importedOldAssetTable
            ' stays cleared. In that case no rows are removed from oldAssetTable.
            g.sendError(ex.Message)
        End Try

        ' The loop counts down, so removing row i does not shift any row that is still to be
        ' visited.
        For i As Integer = oldAssetTable.Rows.Count - 1 To 0 Step -1
            Dim target As DataRow()
            Dim oldAssetNo As String = oldAssetTable.Rows(i).Item("ASSET_NO").ToString

            Dim result As DataRow() = importedOldAssetTable.Select("OLD_ASSET_NO = '" & oldAssetNo.Replace("'", "''") & "'", "")

            If result.Length > 0 Then 'the was asset already imported
                target = oldAssetTable.Select("ASSET_NO = '" & oldAssetNo.Replace("'", "''") & "'", "")
                ' Only a single match is removed. If ASSET_NO appears more than once in
                ' oldAssetTable, every copy stays.
                If target.Length = 1 Then 'remove the old asset from table
                    oldAssetTable.Rows.Remove(target(0))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' MySQL counterpart of updateOldAssetSQL, with the same query, alias and removal rules.
    ''' </summary>
    Private Sub updateOldAssetMySQL(ByVal sqlconnect As MySqlConnection)
        importedOldAssetTable.Clear()
        Try
            Dim comm As MySqlCommand = sqlconnect.CreateCommand
            comm.CommandText = "SELECT OLD_ASSET_CODE OLD_ASSET_NO FROM ASSET_ITEM ORDER BY OLD_ASSET_CODE ASC"
            Dim adap As New MySqlDataAdapter
            adap.SelectCommand = comm
            adap.Fill(importedOldAssetTable)
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try

        ' The loop walks backwards so that removals do not disturb the indexes still to come.
        For i As Integer = oldAssetTable.Rows.Count - 1 To 0 Step -1
            Dim target As DataRow()
            Dim oldAssetNo As String = oldAssetTable.Rows(i).Item("ASSET_NO").ToString

            Dim result As DataRow() = importedOldAssetTable.Select("OLD_ASSET_NO = '" & oldAssetNo.Replace("'", "''") & "'", "")

            If result.Length > 0 Then 'the was asset already imported
                target = oldAssetTable.Select("ASSET_NO = '" & oldAssetNo.Replace("'", "''") & "'", "")
                If target.Length = 1 Then 'remove the old asset from table
                    oldAssetTable.Rows.Remove(target(0))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps one of six fixed account codes to an asset type ID. Any other code, including an empty
    ''' one, returns "".
    ''' </summary>
    Private Function getAssetType(ByVal ACODE As String) As String
        Dim result As String = ""
        Select Case ACODE
            Case "13210"
                result = "2"
            Case "13310"
                result = "3"
            Case "13510"
                result = "4"
            Case "13610"
                result = "5"
            Case "13710"
                result = "6"
            Case "13711"
                result = "7"
            Case Else

        End Select
        Return result
    End Function

    ''' <summary>
    ''' Maps the same six account codes to a default group ID. An unlisted code returns "", which
    ''' the caller must handle.
    ''' </summary>
    Private Function getDefaultGroupID(ByVal acode As String) As String
        Dim groupid As String = ""
        Select Case acode
            Case "13210"
                groupid = "20001"
            Case "13310"
                groupid = "30002"
            Case "13510"
                groupid = "40259"
            Case "13610"
                groupid = "50028"
            Case "13710"
                groupid = "60252"
            Case "13711"
                groupid = "70044"
            Case Else
        End Select
        Return groupid
    End Function
#End Region

    ''' <summary>
    ''' The label counts the rows of oldAssetTable, so it also reflects the removals made by the
    ''' updateOldAsset routines.
    ''' </summary>
    Private Sub GridView1_RowCountChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.RowCountChanged
        lblTotalOldRec.Text = "ทั้งหมด " + oldAssetTable.Rows.Count.ToString + " รายการ"
        ' Update repaints the label immediately, so the count is visible even while a long loop is
        ' still running on the UI thread.
        lblTotalOldRec.Update()
    End Sub

End Class
