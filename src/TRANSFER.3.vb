' Moves legacy asset and depreciation records, held in the form's in-memory tables, into
' ASSET_ITEM and related tables, and provides the lookups that derive each asset's depreciation
' method, status, sale details, life and expiry date. The helpers read oldAssetTable,
' depreHistTable and tempDepreTable, which are filled elsewhere on the form, and select rows by
' ASSET_NO. btnAutoTransfer_Click first loads the asset groups. Inside one SQL Server transaction
' it then inserts each asset not yet transferred, then each depreciation history row, then deletes
' ASSET_DEPRE_HISTORY rows that have a BUY_DATE. It commits only if every step succeeded.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Data
Imports System.Globalization
Imports MySql.Data.MySqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

#Region "common"

    ''' <summary>
    ''' Tells the depreciation method apart by comparing the first positive monthly charge of the
    ''' asset's two latest years in tempDepreTable. Equal charges give "SL" and different ones give
    ''' "DB". For example, 1,000 in both years gives "SL", while 800 against 1,000 gives "DB". One
    ''' or no matching row gives "SL", and an empty tempDepreTable gives an empty string.
    ''' </summary>
    Private Function getDepreType(ByVal assetNo As String) As String
        Dim depreType As String = String.Empty
        Dim lastYearDepre As Decimal
        Dim secondYearDepre As Decimal
        Dim lastDepre As String = String.Empty
        Dim secondYearLastDepre As String = String.Empty
        Dim lastCount As Integer
        Dim secondYearLastCount As Integer
        Dim firstYear As String = ""
        Dim secondYear As String = ""
        If tempDepreTable.Rows.Count > 0 Then
            ' The descending YEAR sort puts the latest year in rows(0) and the year before it in
            ' rows(1); the two loops below depend on that order.
            Dim rows As DataRow() = tempDepreTable.Select("ASSET_NO = '" + assetNo.Trim + "'", "YEAR DESC")
            If rows.Length > 1 Then
                firstYear = rows(0)("YEAR").ToString.Trim
                secondYear = rows(1)("YEAR").ToString.Trim

                ' Scans the latest year from JAN to DEC for its first positive charge.
                For lastCount = 0 To 11
                    Select Case lastCount
                        Case 0
                            lastDepre = rows(0)("JAN_DEPRE").ToString
                        Case 1
                            lastDepre = rows(0)("FEB_DEPRE").ToString
                        Case 2
                            lastDepre = rows(0)("MAR_DEPRE").ToString
                        Case 3
                            lastDepre = rows(0)("APR_DEPRE").ToString
                        Case 4
                            lastDepre = rows(0)("MAY_DEPRE").ToString
                        Case 5
                            lastDepre = rows(0)("JUN_DEPRE").ToString
                        Case 6
                            lastDepre = rows(0)("JUL_DEPRE").ToString
                        Case 7
                            lastDepre = rows(0)("AUG_DEPRE").ToString
                        Case 8
                            lastDepre = rows(0)("SEP_DEPRE").ToString
                        Case 9
                            lastDepre = rows(0)("OCT_DEPRE").ToString
                        Case 10
                            lastDepre = rows(0)("NOV_DEPRE").ToString
                        Case 11
                            lastDepre = rows(0)("DEC_DEPRE").ToString
                    End Select

                    ' Blank months are skipped, and a non-numeric cell makes CDec throw. If no
                    ' month is positive, lastYearDepre stays 0.
                    If lastDepre.Trim <> "" AndAlso CDec(lastDepre.Trim) > 0 Then
                        lastYearDepre = CDec(lastDepre.Trim)
                        Exit For
                    End If
                Next

                ' Same scan on the previous year. Only the first positive month is compared, not
                ' the yearly totals, so a change later in the year does not affect the result.
                For secondYearLastCount = 0 To 11
                    Select Case secondYearLastCount
                        Case 0
                            secondYearLastDepre = rows(1)("JAN_DEPRE").ToString
                        Case 1
                            secondYearLastDepre = rows(1)("FEB_DEPRE").ToString
                        Case 2
                            secondYearLastDepre = rows(1)("MAR_DEPRE").ToString
                        Case 3
                            secondYearLastDepre = rows(1)("APR_DEPRE").ToString
                        Case 4
                            secondYearLastDepre = rows(1)("MAY_DEPRE").ToString
                        Case 5
                            secondYearLastDepre = rows(1)("JUN_DEPRE").ToString
                        Case 6
                            secondYearLastDepre = rows(1)("JUL_DEPRE").ToString
                        Case 7
                            secondYearLastDepre = rows(1)("AUG_DEPRE").ToString
                        Case 8
                            secondYearLastDepre = rows(1)("SEP_DEPRE").ToString
                        Case 9
                            secondYearLastDepre = rows(1)("OCT_DEPRE").ToString
                        Case 10
                            secondYearLastDepre = rows(1)("NOV_DEPRE").ToString
                        Case 11
                            secondYearLastDepre = rows(1)("DEC_DEPRE").ToString
                    End Select
                    If secondYearLastDepre.Trim <> "" AndAlso CDec(secondYearLastDepre.Trim) > 0 Then
                        secondYearDepre = CDec(secondYearLastDepre.Trim)
                        Exit For
                    End If
                Next

                ' If neither year has a positive month, both values are 0 and the asset is classed
                ' as "SL".
                If lastYearDepre = secondYearDepre Then
                    depreType = "SL"
                Else
                    depreType = "DB"
                End If
            ElseIf rows.Length <= 1 Then
                depreType = "SL"
            End If
        End If
        Return depreType
    End Function

    ''' <summary>
    ''' Derives a status code. "2" comes from SALES_FLAG "*", which is checked first and overrides
    ''' everything else. "4" comes when the latest EOY_AMOUNT in depreHistTable equals LAST_AMOUNT
    ''' in oldAssetTable. Anything else gives "0". For example, an EOY of 5,000, a LAST of 5,000 and
    ''' a blank flag gives "4". An asset with no rows in either table keeps both amounts at 0 and
    ''' therefore also gets "4".
    ''' </summary>
    Public Function getStatusFromOldAsset(ByVal assetNo As String) As String
        Dim lastYearDepre As Decimal
        Dim lastDepre As Decimal
        Dim status As String = ""
        Dim actionFlag As String = ""
        If depreHistTable.Rows.Count > 0 Then
            Dim rows As DataRow() = depreHistTable.Select("ASSET_NO = '" + assetNo.Trim + "'", "YEAR DESC")
            If rows.Length > 0 Then
                ' Only the end-of-year amount of the most recent year is used; earlier years are
                ' ignored.
                lastYearDepre = CDec(rows(0)("EOY_AMOUNT").ToString.Trim)
            End If
        End If

        If oldAssetTable.Rows.Count > 0 Then
            Dim rows2 As DataRow() = oldAssetTable.Select("ASSET_NO = '" + assetNo.Trim + "'", "")
            If rows2.Length > 0 Then
                lastDepre = CDec(rows2(0)("LAST_AMOUNT").ToString)
                actionFlag = rows2(0)("SALES_FLAG").ToString.Trim
            End If
        End If

        If actionFlag = "*" Then
            status = "2" 'ขาย
        ElseIf lastYearDepre = lastDepre Then
            status = "4" 'หมดอายุ
        Else
            status = "0" 'ใช้งาน
        End If

        Return status
    End Function

    ''' <summary>
    ''' Builds "date@amount" for an asset whose SALES_FLAG is "*" and "@" otherwise, so a caller can
    ''' split on "@" and always get two parts. An empty oldAssetTable returns an empty string.
    ''' Unlike the other lookups, assetNo is matched exactly as passed, without trimming.
    ''' </summary>
    Public Function getStatusDetail(ByVal assetNo As String) As String
        Dim status As String = ""
        Dim season As String = ""
        Dim year As String = ""
        Dim action As String = ""
        Dim saleAmount As String = ""

        If oldAssetTable.Rows.Count > 0 Then
            Dim rows As DataRow() = oldAssetTable.Select("ASSET_NO = '" + assetNo + "'", "")
            If rows.Length > 0 Then
                season = rows(0)("SALES_MONTH").ToString
                year = rows(0)("SALES_YEAR").ToString
                action = rows(0)("SALES_FLAG").ToString
                saleAmount = rows(0)("SALES_AMOUNT").ToString
            End If

            If action = "*" Then
                ' Month and year are left-padded with zeros to 2 and 4 characters before
                ' g.getFullDate combines them; for example, month "3" becomes "03".
                status = g.getFullDate(season.ToString.PadLeft(2, "0"c), year.ToString.PadLeft(4, "0"c))
                status = status & "@" & saleAmount
            Else
                status = "@"
            End If
        End If

        Return status
    End Function

    ''' <summary>
    ''' Returns the asset's life in years. For status "4" it is the number of depreciation history
    ''' rows for the asset. Otherwise it is derived from PERCENT_DEPRE: 100/rate for "SL" and
    ''' 200/rate for "DB". For example, a rate of 20 gives 5 or 10, and a rate of 15 gives 6.67,
    ''' which CInt rounds to 7 for "SL", and 13.33, which becomes 13 for "DB". No history rows, or
    ''' any other depreType, gives 0.
    ''' </summary>
    Public Function getLifeFromOldAsset(ByVal assetNo As String, ByVal status As String, ByVal depreType As String) As Integer
        Dim rate As String = ""
        Dim lifeCount As Integer
        Dim rowsys As DataRow() = depreHistTable.Select("ASSET_NO = '" + assetNo.Trim + "'", "")
        If status = "4" Then
            If rowsys.Length > 0 Then
                lifeCount = rowsys.Length
            Else
                lifeCount = 0
            End If
        Else
            Dim rows As DataRow() = oldAssetTable.Select("ASSET_NO = '" + assetNo + "'", "")
            If rows.Length > 0 Then
                rate = rows(0)("PERCENT_DEPRE").ToString
            End If

            ' A life is computed only when history exists. In that case PERCENT_DEPRE must parse
            ' as a nonzero number for CDbl and CInt to succeed.
            If rowsys.Length > 0 Then
                If depreType = "SL" Then
                    lifeCount = CInt(100 / CDbl(rate))
                ElseIf depreType = "DB" Then
                    lifeCount = CInt(200 / CDbl(rate))
                End If
            Else
                lifeCount = 0
            End If
        End If
        Return lifeCount
    End Function

    ''' <summary>
    ''' Sums ALL_DEPRE over every row of tempDepreTable, without filtering by asset, and rounds to 2
    ''' decimals. An empty table gives 0. Math.Round here uses the default midpoint-to-even
    ''' rounding.
    ''' </summary>
    Private Function getAccDepre() As Double
        Dim accDepre As Double = 0
        Dim accDepreRounded As Double
        If tempDepreTable.Rows.Count > 0 Then
            Dim count As Integer
            For count = 0 To tempDepreTable.Rows.Count - 1
                accDepre = accDepre + CDbl(tempDepreTable.Rows(count)("ALL_DEPRE").ToString)
            Next
        End If
        accDepreRounded = Math.Round(accDepre, 2)
        Return accDepreRounded
    End Function

    ''' <summary>
    ''' Checks the type, group and location lookups and then the asset number, in that order. It
    ''' stops at the first empty or "All" value, shows its message and focuses that control, so only
    ''' one error is reported per call.
    ''' </summary>
    Private Function checkData() As Boolean
        If lkupType.EditValue = "" Or lkupType.Text = "" Or lkupType.EditValue = "All" Or lkupType.Text = "All" Then
            g.sendError("กรุณาเลือกประเภทของทรัพย์สิน [Asset Type]")
            lkupType.Focus()
            Return False
        ElseIf lkupGroup.EditValue = "" Or lkupGroup.Text = "" Or lkupGroup.EditValue = "All" Or lkupGroup.Text = "All" Then
            g.sendError("กรุณาเลือกกลุ่มของทรัพย์สิน [Asset Group]")
            lkupGroup.Focus()
            Return False
        ElseIf lkupLocation.EditValue = "" Or lkupLocation.Text = "" Or lkupLocation.EditValue = "All" Or lkupLocation.Text = "All" Then
            g.sendError("กรุณาเลือกสถานที่เก็บทรัพย์สิน [Asset Location]")
            lkupLocation.Focus()
            Return False
        ElseIf tbxAssetNo.Text = "" Then
            g.sendError("กรุณาเลือกทรัพย์สิน")
            GridView1.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Counts ASSET_ITEM rows whose OLD_ASSET_CODE matches. The command is attached to the caller's
    ''' transaction, so assets inserted earlier in the same run are counted too. Any error is shown
    ''' and reported as False, which the caller treats as "not yet transferred".
    ''' </summary>
    Private Function checkExistForOldAsset2(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, ByVal oldAssetNo As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim reader As SqlDataReader
            Dim cmdRead As SqlCommand = sqlconnc.CreateCommand
            cmdRead.Transaction = transac
            cmdRead.CommandText = "SELECT COUNT(*) FROM ASSET_ITEM WHERE OLD_ASSET_CODE = @P_ASSET_CODE"
            cmdRead.Parameters.AddWithValue("@P_ASSET_CODE", oldAssetNo)
            reader = cmdRead.ExecuteReader

            If reader.Read Then
                If CInt(reader(0)) > 0 Then
                    result = True
                Else
                    result = False
                End If
            Else
                result = False
            End If
            ' The reader must be closed before the same connection runs the insert that follows in
            ' the caller.
            reader.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' MySQL counterpart of the check above, using the ?-prefixed parameter style of MySql.Data; it
    ''' has the same transaction and error behaviour.
    ''' </summary>
    Private Function checkExistForOldAssetForMySQL2(ByVal sqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, ByVal oldAssetNo As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim reader As MySqlDataReader
            Dim cmdRead As MySqlCommand = sqlconnc.CreateCommand
            cmdRead.Transaction = transac
            cmdRead.CommandText = "SELECT COUNT(*) FROM ASSET_ITEM WHERE OLD_ASSET_CODE = ?P_ASSET_CODE"
            cmdRead.Parameters.AddWithValue("?P_ASSET_CODE", oldAssetNo)
            reader = cmdRead.ExecuteReader
            If reader.Read Then
                If CInt(reader(0)) > 0 Then
                    result = True
                Else
                    result = False
                End If
            Else
                result = False
            End If
            reader.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Adds life years to the row's INV_DATE, converted by g.dateConvert and parsed with en-US
    ''' rules, and formats the result as dd/MM/yyyy. For example, a life of 5 gives the purchase day
    ''' five years later. A 29 February purchase lands on 28 February when the target year is not a
    ''' leap year. The result is empty when either form text box is blank, whatever the row holds.
    ''' </summary>
    Private Function getExpireDate2(ByVal row As DataRow, ByVal life As Integer) As String
        Dim resultDate As String = ""
        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then
            Dim buyDate As Date = Convert.ToDateTime(g.dateConvert(row("INV_DATE").ToString.Trim), New System.Globalization.CultureInfo("en-US"))
            Dim expireDate As Date = buyDate.AddYears(life)
            resultDate = expireDate.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))
        Else
            resultDate = ""
        End If
        Return resultDate
    End Function

#End Region

    ''' <summary>
    ''' Bulk transfer runs only when the grid has rows, the group list loads, and the server setting
    ''' is "SQL Server"; any other setting does nothing after the group load.
    ''' </summary>
    Private Sub btnAutoTransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoTransfer.Click
        If GridView1.RowCount > 0 Then
            ' The asset bar is sized from the grid's row count, while the loop below walks
            ' oldAssetTable. Only assets actually inserted advance the bar.
            ProgressBarControl1.Properties.Maximum = GridView1.RowCount
            ProgressBarControl1.Properties.Minimum = 0
            ProgressBarControl1.Position = ProgressBarControl1.Properties.Minimum

            ProgressBarControl2.Properties.Maximum = depreHistTable.Rows.Count
            ProgressBarControl2.Properties.Minimum = 0
            ProgressBarControl2.Position = ProgressBarControl1.Properties.Minimum

            Dim isTranfer As String = ""
            Dim transferComplete As Boolean = False

            Dim dtGroup As New DataTable
            ' Groups are read on their own short-lived connection before the transaction starts.
            ' If that read fails, dtGroup stays empty and no transfer is attempted.
            sqlconn.Open()
            Try
                Dim sqlcmd As SqlCommand = sqlconn.CreateCommand
                sqlcmd.CommandText = "SELECT GROUP_ID, GROUP_NAME_THA, TYPE_ID FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
                Dim da As New SqlDataAdapter
                da.SelectCommand = sqlcmd
                da.Fill(dtGroup)
            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
            If dtGroup.Rows.Count > 0 Then
                lblProgress.Text = "ข้อมูลทรัพย์สินทั้งหมด " + oldAssetTable.Rows.Count.ToString.Trim + " รายการ"
                lblProgress2.Text = "ข้อมูลค่าเสื่อมราคาทั้งหมด " + depreHistTable.Rows.Count.ToString.Trim + " รายการ"
                lblProgress.Update()
                lblProgress2.Update()

                btnAutoTransfer.Enabled = False

                Dim countComplete As Integer = 0
                Dim groupName As String = ""
                Dim assetType As String = ""
                Dim groupID As String = ""
                Dim busiType As String = ""
                ' Every transferred asset gets this same location code.
                Dim locationCode As String = "LOC001"
                Dim assetNo As String = ""

                If My.Settings.selectedServer.ToUpper = "SQL SERVER" Then
                    sqlconn.Open()
                    Dim sqlcmd As SqlCommand
                    Dim transac As SqlTransaction = sqlconn.BeginTransaction

                    For Each row As DataRow In oldAssetTable.Rows
                        assetNo = row("ASSET_NO").ToString
                        isTranfer = row("ACODE").ToString
                        groupName = row("OBJECT_NAME").ToString.Trim
                        ' Legacy assets are matched to groups by Thai group name, with quotes
                        ' doubled so the Select filter stays valid. Several groups with that name
                        ' are narrowed by the TYPE_ID from getAssetType(ACODE), and the last match
                        ' wins. A single group supplies both the group and the type. No group
                        ' falls back to getDefaultGroupID for the ACODE.
                        Dim rows2() As DataRow = dtGroup.Select("GROUP_NAME_THA = '" + groupName.Replace("'", "''") + "'", "")

                        If rows2.Length > 1 Then
                            busiType = getAssetType(isTranfer)
                            For count As Integer = 0 To rows2.Length - 1
                                If rows2(count)("TYPE_ID").ToString.Trim = busiType Then
                                    groupID = rows2(count)("GROUP_ID").ToString.Trim
                                End If
                            Next
                        ElseIf rows2.Length = 1 Then
                            groupID = rows2(0)("GROUP_ID").ToString.Trim
                            busiType = rows2(0)("TYPE_ID").ToString.Trim
                        ElseIf rows2.Length = 0 Then
                            groupID = getDefaultGroupID(isTranfer)
                            busiType = getAssetType(isTranfer)
                        End If

                        Dim assetInserted As Boolean = False
                        ' Assets already present by OLD_ASSET_CODE are skipped and not counted, so
                        ' a rerun does not insert them twice. transferComplete becomes True only
                        ' after a successful insert, so a run in which every asset already exists
                        ' ends in the rollback branch.
                        If Not checkExistForOldAsset2(sqlconn, transac, assetNo) Then
                            Try
                                saveDataForSQLAuto(sqlconn, transac, row, groupID, busiType, locationCode)
                                transferComplete = True
                                assetInserted = True
                            Catch ex As Exception
                                transferComplete = False
                                g.sendError(ex.Message)
                                ' The first failed insert stops the loop. transferComplete stays
                                ' False, which skips the history phase and the delete, and leads
                                ' to the rollback.
                                Exit For
                            End Try
                        End If

                        If assetInserted Then
                            countComplete = countComplete + 1
                            ProgressBarControl1.Increment(1)
                            ProgressBarControl1.Update()
                            lblProgress.Text = "นำเข้าข้อมูลทรัพย์สินเสร็จสิ้น " + countComplete.ToString + " รายการจากทั้งหมด " + GridView1.RowCount.ToString + " รายการ"
                            lblProgress.Update()
                        End If
                    Next

                    If transferComplete = True Then
                        Dim countComplete2 As Integer = 0
                        ' History rows go through transferDepreHistory on the same transaction.
                        ' They are attempted only after the asset phase succeeded, and the first
                        ' failure stops the loop.
                        For Each row As DataRow In depreHistTable.Rows
                            Try
                                transferDepreHistory(sqlconn, transac, row)
                                transferComplete = True
                            Catch ex As Exception
                                transferComplete = False
                                g.sendError(ex.Message)
                                Exit For
                            End Try

                            If transferComplete = True Then
                                countComplete2 = countComplete2 + 1
                                ProgressBarControl2.Increment(1)
                                ProgressBarControl2.Update()
                                lblProgress2.Text = "นำเข้าข้อมูลค่าเสื่อมเสร็จสิ้น " + countComplete2.ToString + " รายการจากทั้งหมด " + depreHistTable.Rows.Count.ToString + " รายการ"
                                lblProgress2.Update()
                            End If
                        Next
                    End If

                    ' The delete runs in the same transaction. If it fails, the error is shown and
                    ' the run rolls back.
                    If transferComplete = True Then
                        Try
                            sqlcmd = sqlconn.CreateCommand
                            sqlcmd.CommandText = "DELETE FROM ASSET_DEPRE_HISTORY WHERE BUY_DATE IS NOT NULL"
                            sqlcmd.Transaction = transac
                            sqlcmd.ExecuteNonQuery()
                        Catch ex As Exception
                            transferComplete = False
                            g.sendError(ex.Message)
                        End Try
                    End If

                    ' A single commit or rollback covers the inserts, the history rows and the
                    ' delete together. The success message reports only the assets inserted in
                    ' this run.
                    If transferComplete = True Then
                        transac.Commit()
                        g.sendOK("การนำเข้าเสร็จสิ้น ทั้งหมด " + countComplete.ToString + " รายการ")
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
