' Moves assets from a legacy SQL Server database into the current one, showing each asset for
' review first. On load, the form builds the legacy connection (sqlconn2) from ini settings and
' points either sqlconn or mysqlconn at the current database, depending on
' My.Settings.selectedServer. It then fills the type, group and location lookups. btnLoad_Click
' reads the already-transferred assets from the current database, loads the legacy assets and
' their depreciation history, and drops the assets already moved. getDataInfo copies the focused
' grid row into the detail boxes and builds tempDepreTable, which the Back and Next buttons step
' through one year at a time.
Imports System.Data.SqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

#Region "TRANSFER_FormClosed"
    ''' <summary>
    ''' Turns main.mnuTRANSFER back on whenever this form closes, however it was closed.
    ''' </summary>
    Private Sub TRANSFER_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuTRANSFER.Enabled = True
    End Sub
#End Region


#Region "initialData"
    ''' <summary>
    ''' Opens the current database connection, reads the three lookup tables, binds each one to its
    ''' lookup control and then closes the connection. It needs the connection string that
    ''' TRANSFER_Load assigns just before the call. The group lookup starts with the filter "TYPE_ID
    ''' = NULL" and is filtered again whenever lkupType changes.
    ''' </summary>
    Sub initialData()
        ' The test is an exact match, so any other value, including an empty setting, takes the
        ' MySQL branch.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)
            g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            g.fillDataTableForMySQL(mysqlconn, groupSQL, groupTable)
            g.fillDataTableForMySQL(mysqlconn, locationSQL, locationTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = NULL", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            mysqlconn.Close()
        End If
    End Sub
#End Region

#Region "TRANSFER_Load"
    Private Sub TRANSFER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblTotalOldRec.Text = ""
        lblTotalOldRec.Update()
        Me.Icon = main.Icon

        _server = objIniFile.GetString("SETTING", "SERVER", "dbserver.example")
        _database = objIniFile.GetString("SETTING", "DATABASE", "OLD_ASSET_DB")
        _user = objIniFile.GetString("SETTING", "USER", "sa")
        _password = objIniFile.GetString("SETTING", "PASSWORD", "<password>")

        ' This is the legacy database, always SQL Server, whatever selectedServer says. Server,
        ' database, user and password come from the ini file with fallbacks. persist security
        ' info=False keeps the password out of ConnectionString once the connection is open.
        sqlconn2.ConnectionString = "workstation id=" & _server & ";packet size=4096;user id=" & _user & ";Password=" & _password & ";data source=" & _server & ";persist security info=False;initial catalog=" & _database

        ' Both back ends get the same string from d.getSqlConnectionString. Only the connection
        ' chosen here is configured, and every later branch on selectedServer uses that same
        ' choice.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        ' Resets both progress labels and bars to their minimum. Their maximums are not set in
        ' this method.
        lblProgress.Text = ""
        ProgressBarControl1.Properties.Minimum = 0
        ProgressBarControl1.Position = ProgressBarControl1.Properties.Minimum
        lblProgress2.Text = ""
        ProgressBarControl2.Properties.Minimum = 0
        ProgressBarControl2.Position = ProgressBarControl1.Properties.Minimum

        ' Must come after the connection string assignment above, because initialData opens that
        ' connection.
        initialData()

        ' Leaves the grid's source table empty until btnLoad is clicked.
        oldAssetTable.Clear()

    End Sub
#End Region

#Region "loadData"
    ''' <summary>
    ''' The caller must pass an already open connection. The method fills oldAssetTable and then
    ''' depreHistTable, then prunes transferred assets. That pruning reads transAssetTable, so that
    ''' table has to be loaded first, as btnLoad_Click does. Any exception is reported through
    ''' g.sendError and not rethrown, so the tables may be left partly filled.
    ''' </summary>
    Private Sub loadData(ByVal sqlconnect As SqlConnection)
        Try
            'Old Asset
            Dim sql As String = ""

            ' CONVERT with style 103 turns INV_DATE into day/month/year text, so the grid and
            ' tbxBuyDate show a string, not a date. OBJECT_NAME and REM pass through dbo.KU2ISOALL
            ' on the server. Rows come back ordered by ASSET_NO.
            sql = "SELECT ASSET_NO  " & _
            ", ACODE  " & _
            ", PERCENT_DEPRE  " & _
            ", CONVERT(VARCHAR(10), INV_DATE, 103) INV_DATE  " & _
            ", REFNO  " & _
            ", dbo.KU2ISOALL(OBJECT_NAME) OBJECT_NAME  " & _
            ", OBJECT_QTY  " & _
            ", OBJECT_PRICE  " & _
            ", AMOUNT2  " & _
            ", LAST_AMOUNT  " & _
            ", SALES_MONTH  " & _
            ", SALES_YEAR  " & _
            ", dbo.KU2ISOALL(REM) REM  " & _
            ", SALES_AMOUNT  " & _
            ", SALES_FLAG  " & _
            "FROM ASD02  " & _
            "ORDER BY ASSET_NO "

            Dim cmd As SqlCommand = sqlconnect.CreateCommand
            cmd.CommandText = sql
            Dim SDA As New SqlDataAdapter
            SDA.SelectCommand = cmd
            ' Fill adds to whatever rows the table already holds, so clearing first stops a second
            ' click on Load from stacking duplicate rows.
            oldAssetTable.Clear()
            SDA.Fill(oldAssetTable)



            'Depre History
            Dim sql2 As String = "SELECT ASSET_NO  , [YEAR]  , AMOUNT2  , BOY_AMOUNT  , EOY_AMOUNT  , ALL_DEPRE  , JAN_DEPRE  , FEB_DEPRE  , MAR_DEPRE  , APR_DEPRE  , MAY_DEPRE  , JUN_DEPRE  , JUL_DEPRE  , AUG_DEPRE  , SEP_DEPRE  , OCT_DEPRE  , NOV_DEPRE  , DEC_DEPRE  FROM ASD03 ORDER BY ASSET_NO, [YEAR] "
            ' One row per asset and year, each with twelve monthly columns plus the total columns.
            ' Ordering by ASSET_NO and then YEAR keeps each asset's years together.
            Dim cmd2 As SqlCommand = sqlconnect.CreateCommand
            cmd2.CommandText = sql2
            Dim SDA2 As New SqlDataAdapter
            SDA2.SelectCommand = cmd2
            depreHistTable.Clear()
            SDA2.Fill(depreHistTable)

            'Delete Old Asset that already transfer.
            Call removeExistTransfer()
        Catch ex As Exception
            ' Only the message is reported. Control returns to btnLoad_Click, which still closes
            ' sqlconn2 and checks the grid selection.
            g.sendError(ex.Message)
        End Try
    End Sub
#End Region

#Region "btnLoad_Click"
    ''' <summary>
    ''' Runs the steps in a fixed order: transferred assets from the current database, then legacy
    ''' data from sqlconn2, then the detail view if one row is selected. The wait cursor is set on
    ''' main, not on this form.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click

        main.Cursor = Cursors.WaitCursor

        'Ini Database A
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            ' transAssetTable must be filled before loadData runs, because removeExistTransfer
            ' compares against it.
            g.fillDataTableForSQL(sqlconn, trnAssetSQL, transAssetTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, trnAssetSQL, transAssetTable)
            mysqlconn.Close()
        End If

        'Ini Database B
        sqlconn2.Open()
        ' The Finally block closes sqlconn2 and restores main's cursor even when loading or
        ' getDataInfo throws.
        Try
            Call loadData(sqlconn2)

            ' The details are shown only when exactly one row is selected. getDataInfo itself
            ' reads the focused row.
            If GridView1.SelectedRowsCount = 1 Then
                Call getDataInfo()
            End If
        Finally
            sqlconn2.Close()

            main.Cursor = Cursors.Arrow
        End Try

        GridView1.ClearSelection()

    End Sub
#End Region

#Region "getDataInfo"
    ''' <summary>
    ''' Copies the focused row's cells into the detail boxes as text, then loads that asset's
    ''' depreciation years and its extra detail, keyed by tbxAssetNo.Text. _depre_rate keeps the
    ''' rate exactly as the text shown in tbxDepreRate.
    ''' </summary>
    Private Sub getDataInfo()

        tbxAssetNo.Text = GridView1.GetFocusedRowCellValue("ASSET_NO").ToString
        tbxACode.Text = GridView1.GetFocusedRowCellValue("ACODE").ToString
        tbxDepreRate.Text = GridView1.GetFocusedRowCellValue("PERCENT_DEPRE").ToString
        _depre_rate = tbxDepreRate.Text
        tbxBuyDate.Text = GridView1.GetFocusedRowCellValue("INV_DATE").ToString
        tbxVendor.Text = GridView1.GetFocusedRowCellValue("VNAME").ToString
        tbxObjectName.Text = GridView1.GetFocusedRowCellValue("OBJECT_NAME").ToString
        ' CInt rounds a fractional quantity to the nearest even whole number, so 2.5 becomes 2. A
        ' blank or zero quantity is shown as 1.
        tbxQty.Text = GridView1.GetFocusedRowCellValue("OBJECT_QTY").ToString
        If tbxQty.Text <> "" Then tbxQty.Text = CInt(tbxQty.Text)
        If (tbxQty.Text = "0") Or (tbxQty.Text = "") Then
            tbxQty.Text = "1"
        End If
        tbxPrice.Text = GridView1.GetFocusedRowCellValue("AMOUNT2").ToString
        tbxScrapValue.Text = GridView1.GetFocusedRowCellValue("LAST_AMOUNT").ToString
        tbxRemark.Text = GridView1.GetFocusedRowCellValue("REM").ToString

        'Depre History
        Call loadDepreHistory(tbxAssetNo.Text)

        'More Detail Table
        Call getMoreDetail(tbxAssetNo.Text)

    End Sub
#End Region

#Region "getMoreDetail"
    ''' <summary>
    ''' Fills the depreciation type, status, status detail and life for one asset through helper
    ''' lookups, and stores the raw codes in _depre_type, _status and _depre_date. Life is asked for
    ''' last because getLifeFromOldAsset takes the status and type that were fetched first.
    ''' </summary>
    Private Sub getMoreDetail(ByVal assetNo As String)

        'Depre Type Section
        Dim depreType As String = getDepreType(assetNo)
        _depre_type = depreType
        ' Only the codes "SL" and "DB" get a label. Any other code leaves tbxDepreType as it was.
        Select Case depreType
            Case "SL"
                tbxDepreType.Text = "Straight's Line"
            Case "DB"
                tbxDepreType.Text = "Declining Balance"
        End Select

        'Status Section
        _status = getStatusFromOldAsset(assetNo)
        ' Only the codes "0", "2" and "4" are mapped. Any other value leaves tbxStatus unchanged.
        Select Case _status
            Case "0"
                tbxStatus.Text = "Available"
            Case "2"
                tbxStatus.Text = "Sold"
            Case "4"
                tbxStatus.Text = "Expired"
        End Select

        'Status Detail Section
        Dim splitChar As Char = Char.Parse("@")
        Dim str As String = getStatusDetail(assetNo)
        Dim words As String() = str.Split(splitChar)
        tbxStDate.Text = words(0)
        tbxStDetail.Text = words(1)

        'Depre Date Section
        _depre_date = getDepreDate(assetNo)

        'Life Section
        tbxLife.Text = getLifeFromOldAsset(assetNo, _status, depreType)

    End Sub
#End Region

#Region "loadDepreHistory"
    ''' <summary>
    ''' Picks this asset's rows from depreHistTable sorted by YEAR, copies each value as text into
    ''' tempDepreTable, and shows the first row. clearFormP2 runs first, so an asset with no history
    ''' ends up with blank year boxes and an empty tempDepreTable. That empty table disables Back
    ''' and Next.
    ''' </summary>
    Private Sub loadDepreHistory(ByVal assetNo As String)
        Dim row As DataRow
        ' The asset number is quoted, so the filter compares ASSET_NO as text.
        Dim rows As DataRow() = depreHistTable.Select("ASSET_NO = '" & assetNo & "' ", "YEAR ASC")
        tempDepreTable.Clear()
        Call clearFormP2()

        If rows.Length > 0 Then
            For i As Integer = 0 To rows.Length - 1
                row = tempDepreTable.NewRow
                row.Item("ASSET_NO") = rows(i).Item("ASSET_NO").ToString
                row.Item("YEAR") = rows(i).Item("YEAR").ToString
                row.Item("JAN_DEPRE") = rows(i).Item("JAN_DEPRE").ToString
                row.Item("FEB_DEPRE") = rows(i).Item("FEB_DEPRE").ToString
                row.Item("MAR_DEPRE") = rows(i).Item("MAR_DEPRE").ToString
                row.Item("APR_DEPRE") = rows(i).Item("APR_DEPRE").ToString
                row.Item("MAY_DEPRE") = rows(i).Item("MAY_DEPRE").ToString
                row.Item("JUN_DEPRE") = rows(i).Item("JUN_DEPRE").ToString
                row.Item("JUL_DEPRE") = rows(i).Item("JUL_DEPRE").ToString
                row.Item("AUG_DEPRE") = rows(i).Item("AUG_DEPRE").ToString
                row.Item("SEP_DEPRE") = rows(i).Item("SEP_DEPRE").ToString
                row.Item("OCT_DEPRE") = rows(i).Item("OCT_DEPRE").ToString
                row.Item("NOV_DEPRE") = rows(i).Item("NOV_DEPRE").ToString
                row.Item("DEC_DEPRE") = rows(i).Item("DEC_DEPRE").ToString
                row.Item("ALL_DEPRE") = rows(i).Item("ALL_DEPRE").ToString
                tempDepreTable.Rows.Add(row)
            Next
            ' Row 0 holds the earliest year because of the YEAR ASC sort, so navigation starts
            ' from the oldest year.
            tbxYear.Text = tempDepreTable.Rows(0).Item("YEAR").ToString
            tbxJAN.Text = tempDepreTable.Rows(0).Item("JAN_DEPRE").ToString
            tbxFEB.Text = tempDepreTable.Rows(0).Item("FEB_DEPRE").ToString
            tbxMAR.Text = tempDepreTable.Rows(0).Item("MAR_DEPRE").ToString
            tbxAPR.Text = tempDepreTable.Rows(0).Item("APR_DEPRE").ToString
            tbxMAY.Text = tempDepreTable.Rows(0).Item("MAY_DEPRE").ToString
            tbxJUN.Text = tempDepreTable.Rows(0).Item("JUN_DEPRE").ToString
            tbxJUL.Text = tempDepreTable.Rows(0).Item("JUL_DEPRE").ToString
            tbxAUG.Text = tempDepreTable.Rows(0).Item("AUG_DEPRE").ToString
            tbxSEP.Text = tempDepreTable.Rows(0).Item("SEP_DEPRE").ToString
            tbxOCT.Text = tempDepreTable.Rows(0).Item("OCT_DEPRE").ToString
            tbxNOV.Text = tempDepreTable.Rows(0).Item("NOV_DEPRE").ToString
            tbxDEC.Text = tempDepreTable.Rows(0).Item("DEC_DEPRE").ToString
            tbxALLDEPRE.Text = tempDepreTable.Rows(0).Item("ALL_DEPRE").ToString
        End If
    End Sub
#End Region

#Region "removeExistTransfer"
    ''' <summary>
    ''' For each transferred asset, trims OLD_ASSET_CODE and removes the legacy row whose ASSET_NO
    ''' matches it. This keeps transferred assets out of the grid.
    ''' </summary>
    Private Sub removeExistTransfer()
        'Delete Old Asset that already transfer.
        Dim row3 As DataRow
        Dim rows3 As DataRow()
        If transAssetTable.Rows.Count > 0 Then
            For Each row3 In transAssetTable.Rows
                Dim asset_code As String = row3.Item("OLD_ASSET_CODE").ToString
                rows3 = oldAssetTable.Select("ASSET_NO = '" & asset_code.Trim & "'", "")
                ' A row is removed only on exactly one match. A code with no match, or one that
                ' matches two legacy rows, leaves oldAssetTable unchanged for that code.
                If rows3.Length = 1 Then
                    oldAssetTable.Rows.Remove(rows3(0))
                End If
            Next
        End If
    End Sub
#End Region

#Region "clearFormP1"
    ''' <summary>
    ''' Blanks every detail box filled by getDataInfo and getMoreDetail. The year boxes are cleared
    ''' separately by clearFormP2.
    ''' </summary>
    Private Sub clearFormP1()
        tbxAssetNo.Text = ""
        tbxACode.Text = ""
        tbxBuyDate.Text = ""
        tbxDepreRate.Text = ""
        tbxObjectName.Text = ""
        tbxPrice.Text = ""
        tbxQty.Text = ""
        tbxRemark.Text = ""
        tbxScrapValue.Text = ""
        tbxVendor.Text = ""
        tbxLife.Text = ""
        tbxDepreType.Text = ""
        tbxStatus.Text = ""
        tbxStDate.Text = ""
        tbxStDetail.Text = ""
    End Sub
#End Region

#Region "clearFormP2"
    ''' <summary>
    ''' Blanks the year and monthly depreciation boxes. loadDepreHistory calls it before filling
    ''' them, so values from the previous asset never remain.
    ''' </summary>
    Private Sub clearFormP2()
        tbxYear.Text = ""
        tbxJAN.Text = ""
        tbxFEB.Text = ""
        tbxMAR.Text = ""
        tbxAPR.Text = ""
        tbxMAY.Text = ""
        tbxJUN.Text = ""
        tbxJUL.Text = ""
        tbxAUG.Text = ""
        tbxSEP.Text = ""
        tbxOCT.Text = ""
        tbxNOV.Text = ""
        tbxDEC.Text = ""
        tbxALLDEPRE.Text = ""
    End Sub
#End Region

#Region "btnBack_Click"
    ''' <summary>
    ''' Shows the year before the one in tbxYear, so year N moves to N - 1. If tempDepreTable has no
    ''' row for N - 1, because N is the earliest year or the years have a gap, nothing changes.
    ''' tbxYear must hold a whole number for CInt.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If (tempDepreTable.Rows.Count > 0) Then
            If tbxYear.Text <> "" Then

                Dim newYear As Integer = CInt(tbxYear.Text) - 1
                ' The year is quoted, so the filter compares YEAR against text.
                Dim rows As DataRow() = tempDepreTable.Select("YEAR = '" & newYear.ToString & "'", "")
                If rows.Length > 0 Then
                    tbxYear.Text = rows(0).Item("YEAR").ToString
                    tbxJAN.Text = rows(0).Item("JAN_DEPRE").ToString
                    tbxFEB.Text = rows(0).Item("FEB_DEPRE").ToString
                    tbxMAR.Text = rows(0).Item("MAR_DEPRE").ToString
                    tbxAPR.Text = rows(0).Item("APR_DEPRE").ToString
                    tbxMAY.Text = rows(0).Item("MAY_DEPRE").ToString
                    tbxJUN.Text = rows(0).Item("JUN_DEPRE").ToString
                    tbxJUL.Text = rows(0).Item("JUL_DEPRE").ToString
                    tbxAUG.Text = rows(0).Item("AUG_DEPRE").ToString
                    tbxSEP.Text = rows(0).Item("SEP_DEPRE").ToString
                    tbxOCT.Text = rows(0).Item("OCT_DEPRE").ToString
                    tbxNOV.Text = rows(0).Item("NOV_DEPRE").ToString
                    tbxDEC.Text = rows(0).Item("DEC_DEPRE").ToString
                    tbxALLDEPRE.Text = rows(0).Item("ALL_DEPRE").ToString
                End If
            End If
        End If
    End Sub
#End Region

#Region "btnNext_Click"
    ''' <summary>
    ''' Shows the year after the one in tbxYear, so N moves to N + 1. As with Back, a missing year
    ''' stops navigation and leaves the boxes unchanged.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If (tempDepreTable.Rows.Count > 0) Then
            If tbxYear.Text <> "" Then

                Dim newYear As Integer = CInt(tbxYear.Text) + 1
                Dim rows As DataRow() = tempDepreTable.Select("YEAR = '" & newYear.ToString & "'", "")
                If rows.Length > 0 Then
                    tbxYear.Text = rows(0).Item("YEAR").ToString
                    tbxJAN.Text = rows(0).Item("JAN_DEPRE").ToString
                    tbxFEB.Text = rows(0).Item("FEB_DEPRE").ToString
                    tbxMAR.Text = rows(0).Item("MAR_DEPRE").ToString
                    tbxAPR.Text = rows(0).Item("APR_DEPRE").ToString
                    tbxMAY.Text = rows(0).Item("MAY_DEPRE").ToString
                    tbxJUN.Text = rows(0).Item("JUN_DEPRE").ToString
                    tbxJUL.Text = rows(0).Item("JUL_DEPRE").ToString
                    tbxAUG.Text = rows(0).Item("AUG_DEPRE").ToString
                    tbxSEP.Text = rows(0).Item("SEP_DEPRE").ToString
                    tbxOCT.Text = rows(0).Item("OCT_DEPRE").ToString
                    tbxNOV.Text = rows(0).Item("NOV_DEPRE").ToString
                    tbxDEC.Text = rows(0).Item("DEC_DEPRE").ToString
                    tbxALLDEPRE.Text = rows(0).Item("ALL_DEPRE").ToString
                End If
            End If
        End If
    End Sub
#End Region

#Region "lkupType_EditValueChanged"
    ''' <summary>
    ''' Filters the group lookup by the chosen type. If the type text is "All", every group is
    ''' listed. Otherwise the filter becomes "TYPE_ID = " followed by the EditValue, so a value of 3
    ''' gives "TYPE_ID = 3", sorted by GROUP_ID.
    ''' </summary>
    Private Sub lkupType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lkupType.EditValueChanged
        If (lkupType.Text <> "") Or (lkupType.EditValue <> Nothing) Or (lkupType.EditValue <> "") Then
            If (lkupType.Text = "All") Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & Convert.ToString(lkupType.EditValue), "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub
#End Region

End Class
