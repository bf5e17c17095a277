' Loads one asset's purchase and depreciation settings and its year-by-year depreciation history
' into the form. It also lets the user save edited settings or roll back one depreciation period,
' and shows the monthly figures for a chosen history year. Every database action branches on
' My.Settings.selectedServer and runs matching SQL Server or MySQL commands. Leaving the
' asset-code box calls getAssetDepreInfo, which fills the controls and refills depreHistTable, the
' table the grid focus handler later reads. Save and rollback each run one stored procedure inside
' a transaction, and a successful rollback reloads the asset.
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Partial Public Class AM03
    Inherits System.Windows.Forms.Form

#Region "Form Load Method"
    ''' <summary>
    ''' Fills the form for assetCode in two steps on one open connection: a single-row info query,
    ''' then the history query into depreHistTable. Afterwards, on either server path, it calls
    ''' calcNetPrice and the lock routines.
    ''' </summary>
    Private Sub getAssetDepreInfo(assetCode As String)
        ' The two branches differ only in provider classes, the parameter prefix (@ or ?) and
        ' date-formatting functions, except that the history queries return different columns.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                'Get Asset Info
                Dim infoCommand As SqlCommand = sqlconn.CreateCommand()
                ' CONVERT style 103 yields dd/mm/yyyy text, the same layout the MySQL branch
                ' builds with '%d/%m/%Y', so both servers put identical date strings into the text
                ' boxes. The LEFT JOIN keeps the asset row even with no ASSET_DEPRE_INFO row;
                ' those D columns then come back as DBNull, and ToString turns them into empty
                ' text.
                infoCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                          " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                          " ,I.LIFE " & _
                                          " ,CONVERT(VARCHAR(10), I.EXPIRE_DATE, 103) EXPIRE_DATE " & _
                                          " ,I.BUY_PRICE " & _
                                          " ,I.CAL_PRICE " & _
                                          " ,D.SCRAP_VALUE " & _
                                          " ,CONVERT(VARCHAR(10), D.DEPRE_DATE, 103) DEPRE_DATE " & _
                                          " ,D.DEPRE_TYPE " & _
                                          " ,D.DEPRE_RATE " & _
                                          " ,D.SCRAP_FLAG " & _
                                          " ,D.DIV_FLAG " & _
                                          " ,D.DEPRE_TOTAL " & _
                                          " ,CONVERT(VARCHAR(10), I.INSTALL_DATE, 103) INSTALL_DATE " & _
                                          " ,I.STATUS " & _
                                          " FROM ASSET_ITEM I LEFT JOIN ASSET_DEPRE_INFO D ON I.ASSET_CODE = D.ASSET_CODE " & _
                                          " WHERE I.ASSET_CODE = @P_ASSET_CODE "
                infoCommand.Parameters.AddWithValue("@P_ASSET_CODE", assetCode)

                Dim infoReader As SqlDataReader = infoCommand.ExecuteReader()

                ' At most one row is expected, since the filter is on the asset code. Only the
                ' first row is read.
                If infoReader.Read Then
                    _status = infoReader("STATUS").ToString()

                    ' Status values "1", "2" and "3" block editing: the form is cleared and no
                    ' fields are filled. The history query below still runs and refills
                    ' depreHistTable.
                    If _status = "1" Or _status = "2" Or _status = "3" Then
                        Call sendError("ทรัพย์สินที่มีสถานะสูญหาย ขาย หรือบริจาค  ไม่สามารถแก้ไขได้")
                        Call clearForm()
                    Else
                        ' LIFE is written before the radio groups are set. That way, when
                        ' rdoDepreType's change handler fires below, it already has a life value
                        ' to compute a rate from.
                        tbxBuyDate.Text = infoReader("BUY_DATE").ToString()
                        tbxLife.Text = infoReader("LIFE").ToString()
                        tbxExpireDate.Text = infoReader("EXPIRE_DATE").ToString()
                        tbxBuyPrice.Text = infoReader("BUY_PRICE").ToString()
                        tbxCalcPrice.Text = infoReader("CAL_PRICE").ToString()
                        tbxScrapValue.Text = infoReader("SCRAP_VALUE").ToString()

                        ' Codes map to radio positions (SL→0, DB→1, SYD→2). An unrecognised or
                        ' empty code matches no case, so the group keeps whatever selection it
                        ' already had.
                        Select Case infoReader("DEPRE_TYPE").ToString()
                            Case "SL"
                                rdoDepreType.SelectedIndex = 0
                            Case "DB"
                                rdoDepreType.SelectedIndex = 1
                            Case "SYD"
                                rdoDepreType.SelectedIndex = 2
                        End Select

                        ' IN→0 and EX→1. Any other value leaves the current selection unchanged.
                        Select Case infoReader("SCRAP_FLAG").ToString()
                            Case "IN"
                                rdoScrapFlag.SelectedIndex = 0
                            Case "EX"
                                rdoScrapFlag.SelectedIndex = 1
                        End Select

                        ' D→0 and M→1 on rdoClacFlag. Any other value leaves the current selection
                        ' unchanged.
                        Select Case infoReader("DIV_FLAG").ToString()
                            Case "D"
                                rdoClacFlag.SelectedIndex = 0
                            Case "M"
                                rdoClacFlag.SelectedIndex = 1
                        End Select

                        ' The stored rate is written after the depreciation type is selected. It
                        ' therefore replaces any rate that rdoDepreType_SelectedIndexChanged
                        ' computed when the selection changed.
                        tbxDepreRate.Text = infoReader("DEPRE_RATE").ToString()
                        tbxDepreDate.Text = infoReader("DEPRE_DATE").ToString()
                        tbxInstallDate.Text = infoReader("INSTALL_DATE").ToString()

                        tbxAccDepre.Text = infoReader("DEPRE_TOTAL").ToString()
                    End If
                Else
                    ' No ASSET_ITEM row matched the code, so an error is shown and the form is
                    ' cleared.
                    Call sendError("ไม่พบทรัพย์สินที่ระบุ")
                    Call clearForm()
                End If
                ' The reader must be closed before the next command runs on the same connection,
                ' because only one open reader per connection is allowed here.
                infoReader.Close()

                'Get Asset Depre History
                Dim depreHistoryCommand As SqlCommand = sqlconn.CreateCommand()

                ' Returns one row per history year, in year order. BOY_AMOUNT and EOY_AMOUNT come
                ' from ASSET_DEPRE_INFO_2 for the same asset and year, and the latest depreciation
                ' month and year are repeated on every row. Filtering on H.ASSET_CODE drops asset
                ' rows that have no history, so an asset without history yields an empty table.
                depreHistoryCommand.CommandText = " SELECT  " & _
                                                  " AI.ASSET_CODE " & _
                                                  " , H.DEPRE_YEAR " & _
                                                  " , (SELECT AD2.BOY_AMOUNT FROM ASSET_DEPRE_INFO_2 AD2 WHERE AD2.ASSET_CODE = AI.ASSET_CODE AND AD2.DEPRE_YEAR = H.DEPRE_YEAR) [BOY_AMOUNT] " & _
                                                  " , H.JAN_DEPRE JAN_DEPRE " & _
                                                  " , H.FEB_DEPRE FEB_DEPRE " & _
                                                  " , H.MAR_DEPRE MAR_DEPRE " & _
                                                  " , H.APR_DEPRE APR_DEPRE " & _
                                                  " , H.MAY_DEPRE MAY_DEPRE " & _
                                                  " , H.JUN_DEPRE JUN_DEPRE " & _
                                                  " , H.JUL_DEPRE JUL_DEPRE " & _
                                                  " , H.AUG_DEPRE AUG_DEPRE " & _
                                                  " , H.SEP_DEPRE SEP_DEPRE " & _
                                                  " , H.OCT_DEPRE OCT_DEPRE " & _
                                                  " , H.NOV_DEPRE NOV_DEPRE " & _
                                                  " , H.DEC_DEPRE DEC_DEPRE " & _
                                                  " , H.ALL_DEPRE " & _
                                                  " , (SELECT AD2.EOY_AMOUNT FROM ASSET_DEPRE_INFO_2 AD2 WHERE AD2.ASSET_CODE = AI.ASSET_CODE AND AD2.DEPRE_YEAR = H.DEPRE_YEAR) [EOY_AMOUNT] " & _
                                                  " , MONTH(AD.DEPRE_DATE) LATEST_DEPRE_MONTH " & _
                                                  " , YEAR(AD.DEPRE_DATE) LATEST_DEPRE_YEAR " & _
                                                  "   FROM ASSET_ITEM AI " & _
                                                  " LEFT JOIN ASSET_DEPRE_INFO AD ON AI.ASSET_CODE = AD.ASSET_CODE " & _
                                                  " LEFT JOIN  " & _
                                                  " ( " & _
                                                  " 	SELECT ASSET_CODE, DEPRE_YEAR,  " & _
                                                  " 	JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, " & _
                                                  " 	JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE,  " & _
                                                  " 	ALL_DEPRE " & _
                                                  " 	FROM ASSET_DEPRE_HISTORY " & _
                                                  " ) H ON H.ASSET_CODE = AI.ASSET_CODE " & _
                                                  " WHERE H.ASSET_CODE = @P_ASSET_CODE " & _
                                                  " ORDER BY AI.ASSET_CODE, H.DEPRE_YEAR ASC "

                Dim sqlAdapter As New SqlDataAdapter
                sqlAdapter.SelectCommand = depreHistoryCommand
                ' This binds the parameter to the text box value, not to the assetCode argument.
                ' Both are the same only when the caller passes tbxAssetCode.Text.
                sqlAdapter.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)

                ' Clearing removes the previous asset's rows so Fill does not append to them.
                depreHistTable.Clear()

                sqlAdapter.Fill(depreHistTable)

            Catch ex As Exception
                Call sendError(ex.Message)
            Finally
                ' The connection is closed whether the queries succeed or throw. The exception
                ' message is shown through sendError.
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Try
                'Get Asset Info
                Dim infoCommand As MySqlCommand = mysqlconn.CreateCommand()
                ' Same info query as the SQL Server branch, with DATE_FORMAT producing the same
                ' dd/mm/yyyy text.
                infoCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                          " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                          " ,I.LIFE " & _
                                          " ,DATE_FORMAT(I.EXPIRE_DATE, '%d/%m/%Y') EXPIRE_DATE " & _
                                          " ,I.BUY_PRICE " & _
                                          " ,I.CAL_PRICE " & _
                                          " ,D.SCRAP_VALUE " & _
                                          " ,DATE_FORMAT(D.DEPRE_DATE, '%d/%m/%Y') DEPRE_DATE " & _
                                          " ,D.DEPRE_TYPE " & _
                                          " ,D.DEPRE_RATE " & _
                                          " ,D.SCRAP_FLAG " & _
                                          " ,D.DIV_FLAG " & _
                                          " ,D.DEPRE_TOTAL " & _
                                          " ,DATE_FORMAT(I.INSTALL_DATE, '%d/%m/%Y') INSTALL_DATE " & _
                                          " ,I.STATUS " & _
                                          " FROM ASSET_ITEM I LEFT JOIN ASSET_DEPRE_INFO D ON I.ASSET_CODE = D.ASSET_CODE " & _
                                          " WHERE I.ASSET_CODE = ?P_ASSET_CODE "
                infoCommand.Parameters.AddWithValue("?P_ASSET_CODE", assetCode)

                Dim infoReader As MySqlDataReader = infoCommand.ExecuteReader()

                If infoReader.Read Then
                    _status = infoReader("STATUS").ToString()

                    If _status = "1" Or _status = "2" Or _status = "3" Then
                        Call sendError("ทรัพย์สินที่มีสถานะสูญหาย ขาย หรือบริจาค  ไม่สามารถแก้ไขได้")
                        Call clearForm()
                    Else
                        tbxBuyDate.Text = infoReader("BUY_DATE").ToString()
                        tbxLife.Text = infoReader("LIFE").ToString()
                        tbxExpireDate.Text = infoReader("EXPIRE_DATE").ToString()
                        tbxBuyPrice.Text = infoReader("BUY_PRICE").ToString()
                        tbxCalcPrice.Text = infoReader("CAL_PRICE").ToString()
                        tbxScrapValue.Text = infoReader("SCRAP_VALUE").ToString()

                        Select Case infoReader("DEPRE_TYPE").ToString()
                            Case "SL"
                                rdoDepreType.SelectedIndex = 0
                            Case "DB"
                                rdoDepreType.SelectedIndex = 1
                            Case "SYD"
                                rdoDepreType.SelectedIndex = 2
                        End Select

                        Select Case infoReader("SCRAP_FLAG").ToString()
                            Case "IN"
                                rdoScrapFlag.SelectedIndex = 0
                            Case "EX"
                                rdoScrapFlag.SelectedIndex = 1
                        End Select

                        Select Case infoReader("DIV_FLAG").ToString()
                            Case "D"
                                rdoClacFlag.SelectedIndex = 0
                            Case "M"
                                rdoClacFlag.SelectedIndex = 1
                        End Select

                        tbxDepreRate.Text = infoReader("DEPRE_RATE").ToString()
                        tbxDepreDate.Text = infoReader("DEPRE_DATE").ToString()
                        tbxInstallDate.Text = infoReader("INSTALL_DATE").ToString()

                        tbxAccDepre.Text = infoReader("DEPRE_TOTAL").ToString()
                    End If
                Else
                    Call sendError("ไม่พบทรัพย์สินที่ระบุ")
                    Call clearForm()
                End If
                infoReader.Close()

                'Get Asset Depre History
                Dim depreHistoryCommand As MySqlCommand = mysqlconn.CreateCommand()

                ' Unlike the SQL Server query, this one returns no BOY_AMOUNT or EOY_AMOUNT
                ' columns. The grid focus handler checks for those columns before reading them.
                depreHistoryCommand.CommandText = "SELECT H.ASSET_CODE, " & _
                                                  " H.DEPRE_YEAR, " & _
                                                  " H.JAN_DEPRE, " & _
                                                  " H.FEB_DEPRE, " & _
                                                  " H.MAR_DEPRE, " & _
                                                  " H.APR_DEPRE, " & _
                                                  " H.MAY_DEPRE, " & _
                                                  " H.JUN_DEPRE, " & _
                                                  " H.JUL_DEPRE, " & _
                                                  " H.AUG_DEPRE, " & _
                                                  " H.SEP_DEPRE, " & _
                                                  " H.OCT_DEPRE, " & _
                                                  " H.NOV_DEPRE, " & _
                                                  " H.DEC_DEPRE, " & _
                                                  " H.ALL_DEPRE, " & _
                                                  " MONTH(I.DEPRE_DATE) LATEST_DEPRE_MONTH, " & _
                                                  " YEAR(I.DEPRE_DATE) LATEST_DEPRE_YEAR" & _
                                                  " FROM ASSET_DEPRE_HISTORY H" & _
                                                  " LEFT JOIN ASSET_DEPRE_INFO I ON H.ASSET_CODE = I.ASSET_CODE " & _
                                                  " WHERE H.ASSET_CODE = ?P_ASSET_CODE " & _
                                                  " ORDER BY H.DEPRE_YEAR ASC "

                Dim sqlAdapter As New MySqlDataAdapter
                sqlAdapter.SelectCommand = depreHistoryCommand
                sqlAdapter.SelectCommand.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)

                ' Removes the previous asset's rows so the fill starts from an empty table.
                depreHistTable.Clear()

                sqlAdapter.Fill(depreHistTable)

            Catch ex As Exception
                Call sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        'Calc Xtra Field
        Call calcNetPrice()

        'Lock Control
        Call lockControl()
        ' These three calls run after either branch, even when the asset was not found, was
        ' blocked by status, or the query threw.
        Call lockControlForReConfig()

    End Sub
#End Region

#Region "Rollback Button"
    ''' <summary>
    ''' Asks for confirmation, then runs the SPECIAL_ROLLBACK procedure for the current asset and
    ''' user in a transaction. On success it reloads the asset so the form shows the rolled-back
    ''' state.
    ''' </summary>
    Private Sub btnRollback_Click(sender As System.Object, e As System.EventArgs) Handles btnRollback.Click
        ' An empty asset code does nothing: no prompt and no error.
        If tbxAssetCode.Text = "" Then

        Else
            If sendYesNo("ต้องการประมวลผลข้อมูลย้อนหลังในทรัพย์สินรหัส " & tbxAssetCode.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then
                Dim success As Boolean = False
                Dim message As String = ""
                Dim tmp As String = ""

                ' Success is tracked in a local flag so the message and reload happen only after
                ' the connection is closed.
                If My.Settings.selectedServer = "SQL Server" Then
                    sqlconn.Open()
                    Dim sqlTransaction As SqlTransaction = sqlconn.BeginTransaction
                    Try
                        Dim rollbackCommand As SqlCommand = sqlconn.CreateCommand()
                        ' The brackets quote the procedure name for SQL Server. The MySQL branch
                        ' passes the bare name.
                        rollbackCommand.CommandText = "[SPECIAL_ROLLBACK]"
                        rollbackCommand.CommandType = CommandType.StoredProcedure
                        rollbackCommand.Transaction = sqlTransaction

                        rollbackCommand.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                        rollbackCommand.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)

                        ' The procedure's result is not read; only whether it throws decides
                        ' success.
                        rollbackCommand.ExecuteNonQuery()

                        sqlTransaction.Commit()

                        success = True
                    Catch ex As Exception
                        ' Any exception undoes the transaction's work, so a partial rollback is
                        ' never committed.
                        sqlTransaction.Rollback()
                        success = False
                        Call sendError(ex.Message)
                    End Try
                    ' Close runs after both the commit path and the catch path. It is outside a
                    ' Finally, so an exception thrown inside the Catch block would skip it.
                    sqlconn.Close()
                Else
                    mysqlconn.Open()
                    Dim mysqlTransaction As MySqlTransaction = mysqlconn.BeginTransaction
                    Try
                        Dim rollbackCommand As MySqlCommand = mysqlconn.CreateCommand()
                        rollbackCommand.CommandText = "SPECIAL_ROLLBACK"
                        rollbackCommand.CommandType = CommandType.StoredProcedure
                        rollbackCommand.Transaction = mysqlTransaction

                        rollbackCommand.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                        rollbackCommand.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)

                        rollbackCommand.ExecuteNonQuery()

                        mysqlTransaction.Commit()

                        success = True
                    Catch ex As Exception
                        mysqlTransaction.Rollback()
                        success = False
                        Call sendError(ex.Message)
                    End Try
                    mysqlconn.Close()
                End If

                ' The message reports one period rolled back. The reload then refreshes the
                ' fields, the history table and the control locks.
                If success = True Then
                    Call sendOK("ทรัพย์สินรหัส " & tbxAssetCode.Text & " ประมวลผลย้อนหลัง 1 งวดเรียบร้อย")
                    Call getAssetDepreInfo(tbxAssetCode.Text)
                End If

            End If
        End If
    End Sub
#End Region

#Region "TextBox Leave Event"
    ''' <summary>
    ''' Leaving the box with an empty code clears the form. Any other text triggers a full load for
    ''' that code.
    ''' </summary>
    Private Sub tbxAssetCode_Leave(sender As Object, e As System.EventArgs) Handles tbxAssetCode.Leave
        If tbxAssetCode.Text = "" Then
            tbxAssetCode.Text = ""
            Call clearForm()
        Else
            Call getAssetDepreInfo(tbxAssetCode.Text)
        End If
    End Sub
#End Region

#Region "Save Button"

    ''' <summary>
    ''' Validates the required fields, then sends every editable field to AM03_SAVE in one
    ''' transaction. The form is not reloaded after a successful save.
    ''' </summary>
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        If Not checkData() = True Then
            Exit Sub
        End If

        Dim success As Boolean = False

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim sqlTransaction As SqlTransaction = sqlconn.BeginTransaction
            Try
                Dim saveCommand As SqlCommand = sqlconn.CreateCommand()
                saveCommand.Transaction = sqlTransaction
                saveCommand.CommandText = "[AM03_SAVE]"
                saveCommand.CommandType = CommandType.StoredProcedure

                saveCommand.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetCode.Text)
                ' dateConvert receives the dd/mm/yyyy text the load step produced or the user
                ' typed. Its output is passed to the procedure as the parameter value.
                saveCommand.Parameters.AddWithValue("@P_BUY_DATE", dateConvert(tbxBuyDate.Text))
                saveCommand.Parameters.AddWithValue("@P_EXPIRE_DATE", dateConvert(tbxExpireDate.Text))

                ' An empty install date is sent as DBNull, so the procedure receives SQL NULL
                ' rather than an empty string.
                If tbxInstallDate.Text = "" Then
                    saveCommand.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
                Else
                    saveCommand.Parameters.AddWithValue("@P_INSTALL_DATE", dateConvert(tbxInstallDate.Text))
                End If
                saveCommand.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
                saveCommand.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text)
                saveCommand.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text)

                ' The parameter carries the radio item's Value, not its index. If nothing is
                ' selected, SelectedIndex is -1, the item lookup throws, and the Catch rolls the
                ' transaction back.
                saveCommand.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items.Item(rdoDepreType.SelectedIndex).Value)
                ' IIf picks DBNull for an empty rate and the raw text otherwise. The MySQL branch
                ' does the same with If blocks.
                saveCommand.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
                saveCommand.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items.Item(rdoClacFlag.SelectedIndex).Value)
                saveCommand.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
                saveCommand.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items.Item(rdoScrapFlag.SelectedIndex).Value)
                saveCommand.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)

                ' Life, prices, rate and scrap value go to the procedure as text, leaving any
                ' numeric conversion to the server.
                saveCommand.ExecuteNonQuery()

                sqlTransaction.Commit()

                success = True
            Catch ex As Exception
                sqlTransaction.Rollback()
                success = False
                Call sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            ' Mirrors the SQL Server save with ?-prefixed parameters and the unbracketed procedure
            ' name.
            mysqlconn.Open()
            Dim mysqlTransaction As MySqlTransaction = mysqlconn.BeginTransaction
            Try
                Dim saveCommand As MySqlCommand = mysqlconn.CreateCommand()
                saveCommand.Transaction = mysqlTransaction
                saveCommand.CommandText = "AM03_SAVE"
                saveCommand.CommandType = CommandType.StoredProcedure

                saveCommand.Parameters.AddWithValue("?P_ASSET_CODE", tbxAssetCode.Text)
                saveCommand.Parameters.AddWithValue("?P_BUY_DATE", dateConvert(tbxBuyDate.Text))
                saveCommand.Parameters.AddWithValue("?P_EXPIRE_DATE", dateConvert(tbxExpireDate.Text))
                ' An empty install date becomes DBNull, matching the SQL Server branch.
                If tbxInstallDate.Text = "" Then
                    saveCommand.Parameters.AddWithValue("?P_INSTALL_DATE", DBNull.Value)
                Else
                    saveCommand.Parameters.AddWithValue("?P_INSTALL_DATE", dateConvert(tbxInstallDate.Text))
                End If
                saveCommand.Parameters.AddWithValue("?P_LIFE", tbxLife.Text)
                saveCommand.Parameters.AddWithValue("?P_BUY_PRICE", tbxBuyPrice.Text)
                saveCommand.Parameters.AddWithValue("?P_CAL_PRICE", tbxCalcPrice.Text)

                saveCommand.Parameters.AddWithValue("?P_DEPRE_TYPE", rdoDepreType.Properties.Items.Item(rdoDepreType.SelectedIndex).Value)
                ' An empty rate is sent as NULL and otherwise passed as text.
                If tbxDepreRate.Text = "" Then
                    saveCommand.Parameters.AddWithValue("?P_DEPRE_RATE", DBNull.Value)
                Else
                    saveCommand.Parameters.AddWithValue("?P_DEPRE_RATE", tbxDepreRate.Text)
                End If
                saveCommand.Parameters.AddWithValue("?P_DIV_FLAG", rdoClacFlag.Properties.Items.Item(rdoClacFlag.SelectedIndex).Value)
                If tbxScrapValue.Text = "" Then
                    saveCommand.Parameters.AddWithValue("?P_SCRAP_VALUE", DBNull.Value)
                Else
                    saveCommand.Parameters.AddWithValue("?P_SCRAP_VALUE", tbxScrapValue.Text)
                End If
                saveCommand.Parameters.AddWithValue("?P_SCRAP_FLAG", rdoScrapFlag.Properties.Items.Item(rdoScrapFlag.SelectedIndex).Value)
                saveCommand.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                saveCommand.ExecuteNonQuery()

                mysqlTransaction.Commit()

                success = True
            Catch ex As Exception
                mysqlTransaction.Rollback()
                success = False
                Call sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' The confirmation appears only after commit and close. A failure has already shown its
        ' error message.
        If success = True Then
            Call sendOK("บันทึกข้อมูลเรียบร้อย")
        End If

    End Sub
#End Region

#Region "Check Data"
    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first empty one, showing its
    ''' message and focusing that box. The depreciation rate and install date are not required.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxAssetCode.Text = "" Then
            Call sendError("กรุณากรอกรหัสทรัพย์สิน")
            tbxAssetCode.Focus()
            Return False
        ElseIf tbxBuyDate.Text = "" Then
            Call sendError("กรุณากรอกวันที่ซื้อทรัพย์สิน")
            tbxBuyDate.Focus()
            Return False
        ElseIf tbxBuyPrice.Text = "" Then
            Call sendError("กรุณากรอกราคาซื้อทรัพย์สิน")
            tbxBuyPrice.Focus()
            Return False
        ElseIf tbxScrapValue.Text = "" Then
            Call sendError("กรุณากรอกราคาซากของทรัพย์สิน")
            tbxScrapValue.Focus()
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "Depreciate Type Change Event"
    ''' <summary>
    ''' Recomputes the rate whenever the depreciation type changes, including when getAssetDepreInfo
    ''' sets the radio index.
    ''' </summary>
    Private Sub rdoDepreType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles rdoDepreType.SelectedIndexChanged
        ' Both operands of And are always evaluated, and the rate is computed only when life is
        ' filled and a type is selected. Otherwise the rate box is emptied.
        If Not tbxLife.Text = "" And rdoDepreType.SelectedIndex > -1 Then
            ' getDepreRate receives the selected type's Value string and the life as an integer.
            ' The result is shown with two decimals, so 12.5 becomes "12.50". Non-numeric life
            ' text makes CInt throw.
            tbxDepreRate.Text = getDepreRate(rdoDepreType.Properties.Items.Item(rdoDepreType.SelectedIndex).Value.ToString, CInt(tbxLife.Text)).ToString("N2")
        Else
            tbxDepreRate.Text = ""
        End If
    End Sub
#End Region

#Region "Focus Row Change Event"

    ''' <summary>
    ''' Runs when the grid focus moves. With rows present and exactly one row selected, it shows
    ''' that year's monthly figures and recomputes accumulated depreciation over the whole table.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(sender As System.Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Call enableDepreHistory()

            Dim tmpYear As String = GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString

            ' Looks up the focused year in depreHistTable by filter expression. The year is
            ' compared as a quoted literal, and the table is expected to hold one row per year.
            Dim rowSelected() As DataRow = depreHistTable.Select("DEPRE_YEAR = '" & tmpYear & "'", "")

            If rowSelected.Length = 1 Then
                tbxJanDepre.Text = rowSelected(0).Item("JAN_DEPRE").ToString()
                tbxFebDepre.Text = rowSelected(0).Item("FEB_DEPRE").ToString()
                tbxMarDepre.Text = rowSelected(0).Item("MAR_DEPRE").ToString()
                tbxAprDepre.Text = rowSelected(0).Item("APR_DEPRE").ToString()
                tbxMayDepre.Text = rowSelected(0).Item("MAY_DEPRE").ToString()
                tbxJunDepre.Text = rowSelected(0).Item("JUN_DEPRE").ToString()
                tbxJulDepre.Text = rowSelected(0).Item("JUL_DEPRE").ToString()
                tbxAugDepre.Text = rowSelected(0).Item("AUG_DEPRE").ToString()
                tbxSepDepre.Text = rowSelected(0).Item("SEP_DEPRE").ToString()
                tbxOctDepre.Text = rowSelected(0).Item("OCT_DEPRE").ToString()
                tbxNovDepre.Text = rowSelected(0).Item("NOV_DEPRE").ToString()
                tbxDecDepre.Text = rowSelected(0).Item("DEC_DEPRE").ToString()

                tbxAllDepre.Text = rowSelected(0).Item("ALL_DEPRE").ToString()

                ' BOY_AMOUNT and EOY_AMOUNT exist only in the SQL Server result. When the columns
                ' are absent, the boxes are blanked instead of indexing a missing column.
                tbxBOYAMT.Text = If(depreHistTable.Columns.Contains("BOY_AMOUNT"), rowSelected(0).Item("BOY_AMOUNT").ToString(), "")
                tbxEOYAMT.Text = If(depreHistTable.Columns.Contains("EOY_AMOUNT"), rowSelected(0).Item("EOY_AMOUNT").ToString(), "")
            Else
                ' Zero matches (or more than one) blank every monthly, total and year-bound box.
                tbxJanDepre.Text = ""
                tbxFebDepre.Text = ""
                tbxMarDepre.Text = ""
                tbxAprDepre.Text = ""
                tbxMayDepre.Text = ""
                tbxJulDepre.Text = ""
                tbxJunDepre.Text = ""
                tbxAugDepre.Text = ""
                tbxSepDepre.Text = ""
                tbxOctDepre.Text = ""
                tbxNovDepre.Text = ""
                tbxDecDepre.Text = ""

                tbxAllDepre.Text = ""

                tbxBOYAMT.Text = ""
                tbxEOYAMT.Text = ""

            End If

            ' lockDepre is called after the boxes are filled in both branches.
            Call lockDepre()

            'เข้าหาข้อมูล H
            Dim sum As Decimal = 0.0

            ' The sum covers every history year, not just the focused one. For example, ALL_DEPRE
            ' values of 1,000 and 2,500 give "3,500.00".
            For i = 0 To depreHistTable.Rows.Count - 1
                sum = sum + CDec(depreHistTable.Rows(i)("ALL_DEPRE").ToString())
            Next

            tbxAccDepreValue.Text = sum.ToString("N2")
            ' The remaining value is net price minus accumulated depreciation, both parsed back
            ' from their displayed text. For example, 10,000.00 minus 3,500.00 gives "6,500.00".
            tbxAssetLeftValue.Text = (CDec(tbxNetCalcPrice.Text) - CDec(tbxAccDepreValue.Text)).ToString("N2")

        End If
    End Sub

#End Region
End Class
