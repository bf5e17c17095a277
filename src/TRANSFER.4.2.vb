' Helpers on the TRANSFER form derive values for migrating old asset records from the form's
' in-memory tables (tempDepreTable, depreHistTable, oldAssetTable). Each lookup filters those
' tables by ASSET_NO with DataTable.Select and returns one derived value: the last depreciated
' month, "SL" versus "DB", a status code, disposal detail, a life in years, or accumulated
' depreciation. btnAutoTransfer_Click drives the migration. It loads ASSET_GROUP into a local
' table, then, for a SQL Server setting, opens one transaction on sqlconn that inserts each old
' asset not yet in ASSET_ITEM, copies every depreciation history row and deletes history rows that
' have a BUY_DATE. It commits only when all of these steps succeeded and otherwise rolls back.
Imports DevExpress.XtraEditors
Imports System.Data.SqlClient
Imports System.Globalization
Imports MySql.Data.MySqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the last month with depreciation in the newest YEAR row for the asset and returns it
    ''' as a date built by g.getFullDate. The loop pairs each month (monthAmount2) with the
    ''' following month (monthAmount) and stops at the first month that is non-zero while the next
    ''' one is zero. For example, JAN to MAY at 100 and JUN at 0 stop at j = 4, giving "05". If no
    ''' pair matches, the loop runs out at "12". An empty table or an asset with no rows gives an
    ''' empty string.
    ''' </summary>
    Public Function getDepreDate(ByVal assetNo As String) As String
        Dim lastDate As String = String.Empty
        Dim lastYear As String = String.Empty
        Dim monthAmount As String = String.Empty
        Dim lastMonthStr2 As String = String.Empty
        Dim monthAmount2 As String = String.Empty

        If tempDepreTable.Rows.Count > 0 Then
            Dim selectRows() As DataRow
            ' Sorting by YEAR descending puts the latest year at index 0, and only that row is
            ' read.
            selectRows = tempDepreTable.Select("ASSET_NO = '" & assetNo & "'", "YEAR DESC")
            If selectRows.Length > 0 Then
                lastYear = selectRows(0).Item("YEAR").ToString
                Dim j As Integer
                For j = 0 To 11
                    Select Case j
                        Case 0
                            monthAmount2 = selectRows(0).Item("JAN_DEPRE").ToString
                            monthAmount = selectRows(0).Item("FEB_DEPRE").ToString
                            lastMonthStr2 = "01"
                        Case 1
                            monthAmount2 = selectRows(0).Item("FEB_DEPRE").ToString
                            monthAmount = selectRows(0).Item("MAR_DEPRE").ToString
                            lastMonthStr2 = "02"
                        Case 2
                            monthAmount2 = selectRows(0).Item("MAR_DEPRE").ToString
                            monthAmount = selectRows(0).Item("APR_DEPRE").ToString
                            lastMonthStr2 = "03"
                        Case 3
                            monthAmount2 = selectRows(0).Item("APR_DEPRE").ToString
                            monthAmount = selectRows(0).Item("MAY_DEPRE").ToString
                            lastMonthStr2 = "04"
                        Case 4
                            monthAmount2 = selectRows(0).Item("MAY_DEPRE").ToString
                            monthAmount = selectRows(0).Item("JUN_DEPRE").ToString
                            lastMonthStr2 = "05"
                        Case 5
                            monthAmount2 = selectRows(0).Item("JUN_DEPRE").ToString
                            monthAmount = selectRows(0).Item("JUL_DEPRE").ToString
                            lastMonthStr2 = "06"
                        Case 6
                            monthAmount2 = selectRows(0).Item("JUL_DEPRE").ToString
                            monthAmount = selectRows(0).Item("AUG_DEPRE").ToString
                            lastMonthStr2 = "07"
                        Case 7
                            monthAmount2 = selectRows(0).Item("AUG_DEPRE").ToString
                            monthAmount = selectRows(0).Item("SEP_DEPRE").ToString
                            lastMonthStr2 = "08"
                        Case 8
                            monthAmount2 = selectRows(0).Item("SEP_DEPRE").ToString
                            monthAmount = selectRows(0).Item("OCT_DEPRE").ToString
                            lastMonthStr2 = "09"
                        Case 9
                            monthAmount2 = selectRows(0).Item("OCT_DEPRE").ToString
                            monthAmount = selectRows(0).Item("NOV_DEPRE").ToString
                            lastMonthStr2 = "10"
                        Case 10
                            monthAmount2 = selectRows(0).Item("NOV_DEPRE").ToString
                            monthAmount = selectRows(0).Item("DEC_DEPRE").ToString
                            lastMonthStr2 = "11"
                        Case 11
                            monthAmount2 = selectRows(0).Item("DEC_DEPRE").ToString
                            monthAmount = selectRows(0).Item("DEC_DEPRE").ToString
                            lastMonthStr2 = "12"
                    End Select

                    ' The amounts are text, so the comparison with 0 relies on Visual Basic's
                    ' implicit numeric conversion of each value.
                    If (monthAmount2 <> 0) AndAlso (monthAmount = 0) Then
                        Exit For
                    End If
                Next
                lastDate = g.getFullDate(lastMonthStr2, lastYear)
            Else
                lastDate = ""
            End If

        End If
        Return lastDate
    End Function

    ''' <summary>
    ''' Classifies depreciation as "SL" or "DB" by comparing the first positive monthly amount of
    ''' the newest YEAR row with that of the second-newest row. For example, 250 in both years gives
    ''' "SL", while 300 then 250 gives "DB". A single row, or no rows for this asset, gives "SL". An
    ''' empty tempDepreTable returns an empty string.
    ''' </summary>
    Private Function getDepreType(ByVal assetNo As String) As String
        Dim lastDepre As Decimal
        Dim thisDepre As Decimal

        Dim depreType As String = String.Empty
        Dim monthAmount As String = String.Empty
        Dim monthAmount2 As String = String.Empty
        Dim lastYear As String = ""
        Dim thisYear As String = ""

        If tempDepreTable.Rows.Count > 0 Then
            Dim selectRows() As DataRow
            selectRows = tempDepreTable.Select("ASSET_NO = '" & assetNo.Trim & "'", "YEAR DESC")
            ' Two rows are needed for the comparison; index 0 is the latest year and index 1 the
            ' year before it.
            If selectRows.Length > 1 Then
                lastYear = selectRows(0).Item("YEAR").ToString.Trim
                thisYear = selectRows(1).Item("YEAR").ToString.Trim
                Dim j As Integer
                For j = 0 To 11
                    Select Case j
                        Case 0
                            monthAmount = selectRows(0).Item("JAN_DEPRE").ToString
                        Case 1
                            monthAmount = selectRows(0).Item("FEB_DEPRE").ToString
                        Case 2
                            monthAmount = selectRows(0).Item("MAR_DEPRE").ToString
                        Case 3
                            monthAmount = selectRows(0).Item("APR_DEPRE").ToString
                        Case 4
                            monthAmount = selectRows(0).Item("MAY_DEPRE").ToString
                        Case 5
                            monthAmount = selectRows(0).Item("JUN_DEPRE").ToString
                        Case 6
                            monthAmount = selectRows(0).Item("JUL_DEPRE").ToString
                        Case 7
                            monthAmount = selectRows(0).Item("AUG_DEPRE").ToString
                        Case 8
                            monthAmount = selectRows(0).Item("SEP_DEPRE").ToString
                        Case 9
                            monthAmount = selectRows(0).Item("OCT_DEPRE").ToString
                        Case 10
                            monthAmount = selectRows(0).Item("NOV_DEPRE").ToString
                        Case 11
                            ' The twelfth step reads December of the latest year row.
                            monthAmount = selectRows(0).Item("DEC_DEPRE").ToString
                    End Select

                    ' AndAlso short-circuits, so CDec runs only on non-blank amounts. The loop
                    ' stops at the first month with an amount above zero, and that amount becomes
                    ' the value compared below.
                    If monthAmount.Trim <> "" AndAlso CDec(monthAmount.Trim) > 0 Then
                        ' The trimmed text is implicitly converted to Decimal on assignment.
                        lastDepre = monthAmount.Trim
                        Exit For
                    End If

                Next

                ' Same scan over the second-newest row, with the first positive amount going to
                ' thisDepre.
                Dim k As Integer
                For k = 0 To 11
                    Select Case k
                        Case 0
                            monthAmount2 = selectRows(1).Item("JAN_DEPRE").ToString
                        Case 1
                            monthAmount2 = selectRows(1).Item("FEB_DEPRE").ToString
                        Case 2
                            monthAmount2 = selectRows(1).Item("MAR_DEPRE").ToString
                        Case 3
                            monthAmount2 = selectRows(1).Item("APR_DEPRE").ToString
                        Case 4
                            monthAmount2 = selectRows(1).Item("MAY_DEPRE").ToString
                        Case 5
                            monthAmount2 = selectRows(1).Item("JUN_DEPRE").ToString
                        Case 6
                            monthAmount2 = selectRows(1).Item("JUL_DEPRE").ToString
                        Case 7
                            monthAmount2 = selectRows(1).Item("AUG_DEPRE").ToString
                        Case 8
                            monthAmount2 = selectRows(1).Item("SEP_DEPRE").ToString
                        Case 9
                            monthAmount2 = selectRows(1).Item("OCT_DEPRE").ToString
                        Case 10
                            monthAmount2 = selectRows(1).Item("NOV_DEPRE").ToString
                        Case 11
                            monthAmount2 = selectRows(1).Item("DEC_DEPRE").ToString
                    End Select

                    If monthAmount2.Trim <> "" AndAlso CDec(monthAmount2.Trim) > 0 Then
                        thisDepre = monthAmount2.Trim
                        Exit For
                    End If

                Next

                ' A row with no positive month leaves its value at 0, so two such rows compare
                ' equal and give "SL".
                If lastDepre = thisDepre Then
                    depreType = "SL"
                Else
                    depreType = "DB"
                End If

            ElseIf selectRows.Length <= 1 Then
                depreType = "SL"
            End If


        End If
        Return depreType
    End Function

    ''' <summary>
    ''' Returns a status code for the old asset. It is "2" when SALES_FLAG is "*", otherwise "4"
    ''' when the newest EOY_AMOUNT in depreHistTable equals LAST_AMOUNT in oldAssetTable, and
    ''' otherwise "0". Both amounts stay 0 when no row is found, so an asset absent from both tables
    ''' gets "4".
    ''' </summary>
    Public Function getStatusFromOldAsset(ByVal assetNo As String) As String
        Dim lastDepreAmount As Decimal
        Dim impairAmount As Decimal
        Dim status2 As String
        Dim status As String = ""
        status2 = ""

        If depreHistTable.Rows.Count > 0 Then
            Dim foundRows() As DataRow = depreHistTable.Select("ASSET_NO = '" & assetNo.Trim & "'", "YEAR DESC")
            If foundRows.Length > 0 Then
                ' Only the newest YEAR row counts; its text is implicitly converted to Decimal.
                lastDepreAmount = foundRows(0).Item("EOY_AMOUNT").ToString.Trim
            End If
        End If

        If oldAssetTable.Rows.Count > 0 Then
            Dim foundRows() As DataRow = oldAssetTable.Select("ASSET_NO = '" & assetNo.Trim & "'", "")
            If foundRows.Length > 0 Then
                impairAmount = foundRows(0).Item("LAST_AMOUNT").ToString
                status2 = foundRows(0).Item("SALES_FLAG").ToString.Trim
            End If

        End If

        If status2 = "*" Then
            status = "2"
        ElseIf lastDepreAmount = impairAmount Then
            status = "4"
        Else
            status = "0"
        End If

        Return status

    End Function

    ''' <summary>
    ''' Builds a disposal string of the form "date@amount" for assets whose SALES_FLAG is "*". The
    ''' date comes from g.getFullDate with the month padded to two digits (e.g. "3" becomes "03")
    ''' and the year to four. Assets without the flag give just "@", so the part after "@" is empty.
    ''' An empty oldAssetTable returns an empty string.
    ''' </summary>
    Public Function getStatusDetail(ByVal assetNo As String) As String
        Dim disposeDate As String = ""
        Dim disposeMonth As String
        Dim disposeYear As String
        Dim status2 As String
        Dim disposeAmount As String

        disposeMonth = ""
        disposeYear = ""
        status2 = ""
        disposeAmount = ""
        If oldAssetTable.Rows.Count > 0 Then
            Dim foundRows() As DataRow = oldAssetTable.Select("ASSET_NO = '" & assetNo & "'", "")
            If foundRows.Length > 0 Then
                disposeMonth = foundRows(0).Item("SALES_MONTH").ToString
                disposeYear = foundRows(0).Item("SALES_YEAR").ToString
                status2 = foundRows(0).Item("SALES_FLAG").ToString
                disposeAmount = foundRows(0).Item("SALES_AMOUNT").ToString
            End If

            If status2 = "*" Then
                disposeDate = g.getFullDate(disposeMonth.ToString.PadLeft(2, "0"c), disposeYear.ToString.PadLeft(4, "0"c))
                disposeDate = disposeDate & "@" & disposeAmount
            Else
                disposeDate = "@"
            End If

        End If


        Return disposeDate
    End Function

    ''' <summary>
    ''' Returns a life in years. For status "4" it is the number of history rows for the asset, with
    ''' one row per year. Otherwise it comes from PERCENT_DEPRE: 100 divided by the rate for "SL"
    ''' and 200 for "DB". For example, a rate of 20 gives 5 (SL) or 10 (DB). The Double quotient is
    ''' rounded to Integer on assignment, so 100 / 30 gives 3. No history rows, or any other
    ''' depreType, leaves life at 0.
    ''' </summary>
    Public Function getLifeFromOldAsset(ByVal assetNo As String, ByVal status As String, ByVal depreType As String) As Integer
        Dim percentDepre As String = ""
        Dim life As Integer
        Dim foundRows() As DataRow

        foundRows = depreHistTable.Select("ASSET_NO = '" & assetNo.Trim & "'", "")
        If status = "4" Then
            If foundRows.Length > 0 Then
                life = foundRows.Length
            Else
                life = 0
            End If
        Else
            Dim foundRows2() As DataRow = oldAssetTable.Select("ASSET_NO = '" & assetNo & "'", "")
            If foundRows2.Length > 0 Then
                percentDepre = foundRows2(0).Item("PERCENT_DEPRE").ToString
            End If

            If foundRows.Length > 0 Then
                If depreType = "SL" Then
                    life = 100 / percentDepre
                ElseIf depreType = "DB" Then
                    life = 200 / percentDepre
                End If
            Else
                life = 0
            End If

        End If

        Return life

    End Function

    ''' <summary>
    ''' Sums ALL_DEPRE across every row of tempDepreTable, for all assets it holds, and rounds the
    ''' total to two decimals. An empty table returns 0.
    ''' </summary>
    Private Function getAccDepre() As Double
        Dim allDepreAmount As Double = 0
        Dim allDeprePrecise As Double
        If tempDepreTable.Rows.Count > 0 Then
            For i As Integer = 0 To tempDepreTable.Rows.Count - 1
                allDepreAmount = allDepreAmount + CDbl(tempDepreTable.Rows(i).Item("ALL_DEPRE").ToString)
            Next

        End If
        allDeprePrecise = Math.Round(allDepreAmount, 2)
        Return allDeprePrecise
    End Function

    ''' <summary>
    ''' Validates the form before a save. The type, group and location lookups must each hold a
    ''' value other than blank or "All", and tbxAssetNo must be filled from a grid selection. The
    ''' first failing check shows its message through g.sendError, moves focus to the offending
    ''' control and returns False.
    ''' </summary>
    Private Function checkData() As Boolean
        If lkupType.EditValue = "" Or lkupType.Text = "" Or lkupType.EditValue = "All" Or lkupType.Text = "All" Then  'check type
            g.sendError("กรุณาเลือกประเภทของทรัพย์สิน [Asset Type]")
            lkupType.Focus()
            Return False
        ElseIf lkupGroup.EditValue = "" Or lkupGroup.Text = "" Or lkupGroup.EditValue = "All" Or lkupGroup.Text = "All" Then  'check group
            g.sendError("กรุณาเลือกกลุ่มของทรัพย์สิน [Asset Group]")
            lkupGroup.Focus()
            Return False
        ElseIf lkupLocation.EditValue = "" Or lkupLocation.Text = "" Or lkupLocation.EditValue = "All" Or lkupLocation.Text = "All" Then  'check location
            g.sendError("กรุณาเลือกสถานที่เก็บทรัพย์สิน [Asset Location]")
            lkupLocation.Focus()
            Return False
        ElseIf tbxAssetNo.Text = "" Then    'check whether a grid row is selected
            g.sendError("กรุณาเลือกทรัพย์สิน")
            GridView1.Focus()
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reports whether ASSET_ITEM already has a row whose OLD_ASSET_CODE equals the given number.
    ''' The count runs inside the caller's transaction, so rows inserted earlier in that transaction
    ''' are seen. Any error is shown and the result stays False, which the transfer loop treats as
    ''' not yet imported.
    ''' </summary>
    Private Function checkExistForOldAsset2(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, ByVal oldAssetNo As String) As Boolean
        Dim check As Boolean = False
        Try
            Dim comm As SqlCommand
            Dim reader As SqlDataReader
            comm = sqlconnc.CreateCommand
            ' SqlClient refuses to run a command on a connection with a pending local transaction
            ' unless the command is enlisted in that transaction.
            comm.Transaction = transac

            comm.CommandText = "SELECT COUNT(*) FROM ASSET_ITEM WHERE OLD_ASSET_CODE = @P_ASSET_CODE"
            comm.Parameters.AddWithValue("@P_ASSET_CODE", oldAssetNo)
            reader = comm.ExecuteReader
            If reader.Read Then
                If CInt(reader.Item(0)) > 0 Then
                    check = True
                Else
                    check = False
                End If
            Else
                check = False
            End If
            ' Closing the reader frees the connection for the next command in the transaction,
            ' since SqlClient allows one open reader per connection unless MARS is enabled.
            reader.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        Return check

    End Function

    ''' <summary>
    ''' Same existence check as checkExistForOldAsset2, run against a MySqlConnection with the
    ''' ?-prefixed parameter style that MySql.Data accepts.
    ''' </summary>
    Private Function checkExistForOldAssetForMySQL2(ByVal sqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, ByVal oldAssetNo As String) As Boolean
        Dim check As Boolean = False
        Try
            Dim comm As MySqlCommand
            Dim reader As MySqlDataReader
            comm = sqlconnc.CreateCommand
            comm.Transaction = transac
            comm.CommandText = "SELECT COUNT(*) FROM ASSET_ITEM WHERE OLD_ASSET_CODE = ?P_ASSET_CODE"
            comm.Parameters.AddWithValue("?P_ASSET_CODE", oldAssetNo)
            reader = comm.ExecuteReader
            If reader.Read Then
                If CInt(reader.Item(0)) > 0 Then
                    check = True
                Else
                    check = False
                End If
            Else
                check = False
            End If
            reader.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        Return check
    End Function

    ''' <summary>
    ''' Returns an expiry date as dd/MM/yyyy: the row's INV_DATE, normalised by g.dateConvert, moved
    ''' forward by life years. tbxBuyDate and tbxLife only gate the calculation, and if either is
    ''' blank the result is empty. AddYears keeps the day and month, except that 29 February becomes
    ''' 28 February in a non-leap year.
    ''' </summary>
    Private Function getExpireDate2(ByVal row As DataRow, ByVal life As Integer) As String
        Dim expireDate As String = ""

        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then
            Dim dateExpire As DateTime
            ' Parsing and formatting both use en-US, so the result does not depend on the
            ' machine's regional settings.
            dateExpire = (Convert.ToDateTime(g.dateConvert(row("INV_DATE").ToString.Trim), New CultureInfo("en-US"))).AddYears(life)
            expireDate = dateExpire.ToString("dd/MM/yyyy", New CultureInfo("en-US"))
        Else
            expireDate = ""
        End If
        Return expireDate
    End Function

    ''' <summary>
    ''' Imports every row of oldAssetTable and depreHistTable in one transaction. Nothing happens
    ''' when the grid is empty. When ASSET_GROUP loads no rows, or the server setting is not "SQL
    ''' SERVER", the handler ends early; in the second case the labels are updated and the button is
    ''' left disabled. Bar 1 tracks assets and bar 2 tracks history rows.
    ''' </summary>
    Private Sub btnAutoTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoTransfer.Click

        If GridView1.RowCount > 0 Then
            ' The bar maximum uses the grid row count, while the loop walks oldAssetTable and
            ' skips existing assets, so the bar fills completely only when those counts agree.
            ProgressBarControl1.Properties.Maximum = GridView1.RowCount
            ProgressBarControl1.Properties.Minimum = 0
            ProgressBarControl1.Position = ProgressBarControl1.Properties.Minimum

            ProgressBarControl2.Properties.Maximum = depreHistTable.Rows.Count
            ProgressBarControl2.Properties.Minimum = 0
            ProgressBarControl2.Position = ProgressBarControl1.Properties.Minimum

            Dim oldAssetCode As String = ""
            ' success starts False, so an empty oldAssetTable ends in a rollback and the failure
            ' message.
            Dim success As Boolean = False
            Dim newGroupTable As New DataTable
            ' The group lookup opens and closes sqlconn on its own, outside the later transaction.
            ' An error is reported and, when no rows were loaded, the import below is skipped.
            sqlconn.Open()
            Try
                Dim group_da As SqlDataAdapter
                Dim group_comm As SqlCommand = sqlconn.CreateCommand
                group_comm.CommandText = "SELECT GROUP_ID, GROUP_NAME_THA, TYPE_ID FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
                group_da = New SqlDataAdapter
                group_da.SelectCommand = group_comm
                group_da.Fill(newGroupTable)

            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()

            End Try

            If newGroupTable.Rows.Count > 0 Then
                lblProgress.Text = "ข้อมูลทรัพย์สินทั้งหมด " & oldAssetTable.Rows.Count.ToString.Trim & " รายการ"
                lblProgress2.Text = "ข้อมูลค่าเสื่อมราคาทั้งหมด " & depreHistTable.Rows.Count.ToString.Trim & " รายการ"
                lblProgress.Update()
                lblProgress2.Update()
                btnAutoTransfer.Enabled = False
                Dim countSuccess As Integer = 0
                Dim foundRows() As DataRow

                Dim oldProduct As String
                Dim newGroupId As String
                Dim newTypeId As String = ""
                ' Every imported asset is placed in location LOC001.
                Dim newLocationId As String = "LOC001"  'default
                Dim oldAssetNo As String = ""
                oldProduct = ""
                newGroupId = ""

                ' The setting is compared in upper case, so "sql server" in any casing takes this
                ' path.
                If My.Settings.selectedServer.ToUpper = "SQL SERVER" Then
                    sqlconn.Open()
                    Dim transac As SqlTransaction = sqlconn.BeginTransaction
                    For Each row As DataRow In oldAssetTable.Rows
                        oldAssetNo = row.Item("ASSET_NO").ToString
                        oldAssetCode = row.Item("ACODE").ToString
                        oldProduct = row.Item("OBJECT_NAME").ToString.Trim
                        ' Groups are matched where GROUP_NAME_THA equals OBJECT_NAME, with quotes
                        ' doubled for Select filter syntax. Several matches are narrowed by the
                        ' type from getAssetType(ACODE), keeping the last group whose TYPE_ID
                        ' matches. One match supplies both IDs, and none falls back to
                        ' getDefaultGroupID and getAssetType.
                        foundRows = newGroupTable.Select("GROUP_NAME_THA = '" & oldProduct.Replace("'", "''") & "'", "")
                        If foundRows.Length > 1 Then
                            newTypeId = getAssetType(oldAssetCode)
                            For j As Integer = 0 To foundRows.Length - 1
                                If foundRows(j).Item("TYPE_ID").ToString.Trim = newTypeId Then
                                    newGroupId = foundRows(j).Item("GROUP_ID").ToString.Trim
                                End If
                            Next
                        ElseIf foundRows.Length = 1 Then
                            newGroupId = foundRows(0).Item("GROUP_ID").ToString.Trim
                            newTypeId = foundRows(0).Item("TYPE_ID").ToString.Trim
                        ElseIf foundRows.Length = 0 Then
                            newGroupId = getDefaultGroupID(oldAssetCode)
                            newTypeId = getAssetType(oldAssetCode)
                        End If
                        ' An asset already in ASSET_ITEM is skipped and counts as success, but it
                        ' does not advance countSuccess or the progress bar.
                        If checkExistForOldAsset2(sqlconn, transac, oldAssetNo) = False Then
                            Try
                                saveDataForSQLAuto(sqlconn, transac, row, newGroupId, newTypeId, newLocationId)
                                success = True
                            Catch ex As Exception
                                success = False
                                g.sendError(ex.Message)
                                ' Leaving the loop on the first save failure keeps success False,
                                ' which skips the history copy and the delete and leads to a
                                ' rollback.
                                Exit For
                            End Try
                        Else
                            success = True
                            Continue For
                        End If
                        If success = True Then
                            countSuccess = countSuccess + 1
                            ProgressBarControl1.Increment(1)
                            ProgressBarControl1.Update()
                            lblProgress.Text = "นำเข้าข้อมูลทรัพย์สินเสร็จสิ้น " & countSuccess.ToString & " รายการจากทั้งหมด " & GridView1.RowCount.ToString & " รายการ"
                            lblProgress.Update()
                        End If
                    Next

                    'transfer the depreciation history
                    If success = True Then
                        Dim countSuccess2 As Integer = 0
                        For Each row2 As DataRow In depreHistTable.Rows
                            Try
                                ' Each history row is copied by transferDepreHistory in the same
                                ' transaction, and the first failure stops the loop.
                                transferDepreHistory(sqlconn, transac, row2)
                                success = True
                            Catch ex As Exception
                                success = False
                                g.sendError(ex.Message)
                                Exit For
                            End Try
                            If success = True Then
                                countSuccess2 = countSuccess2 + 1
                                ProgressBarControl2.Increment(1)
                                ProgressBarControl2.Update()
                                lblProgress2.Text = "นำเข้าข้อมูลค่าเสื่อมเสร็จสิ้น " & countSuccess2.ToString & " รายการจากทั้งหมด " & depreHistTable.Rows.Count.ToString & " รายการ"
                                lblProgress2.Update()
                            End If
                        Next
                    End If

                    If success = True Then
                        Try

                            Dim comm_delete As SqlCommand = sqlconn.CreateCommand
                            ' History rows that have a BUY_DATE are removed inside the same
                            ' transaction, so a rollback restores them.
                            comm_delete.CommandText = "DELETE FROM ASSET_DEPRE_HISTORY WHERE BUY_DATE IS NOT NULL"
                            comm_delete.Transaction = transac
                            comm_delete.ExecuteNonQuery()

                        Catch ex As Exception
                            success = False
                            g.sendError(ex.Message)
                        End Try
                    End If

                    ' The commit needs the asset saves, the history copy and the delete all to
                    ' have succeeded. The OK message reports countSuccess, which leaves out
                    ' skipped assets.
                    If success = True Then
                        transac.Commit()
                        g.sendOK("การนำเข้าเสร็จสิ้น ทั้งหมด " & countSuccess.ToString & " รายการ")
                        lblProgress.Text = "การนำเข้าเสร็จสิ้น"
                        lblProgress.Update()
                    Else
                        transac.Rollback()
                        g.sendError("การนำเข้าล้มเหลว ไม่มีข้อมูลใดๆถูกนำเข้า")
                        lblProgress.Text = "การนำเข้าล้มเหลว"
                        lblProgress.Update()
                    End If
                    sqlconn.Close()

                End If
            End If
        End If
    End Sub

End Class
