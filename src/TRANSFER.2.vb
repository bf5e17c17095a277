' Lets the user browse assets in a legacy SQL Server database (tables ASD02 and ASD03) and see
' each one's details and depreciation history, leaving out assets already carried into the current
' register. Loading the form builds the legacy connection on sqlconn2 from the SETTING section of
' the ini file, sets the current register connection, and fills the type, group and location
' lookups. btnLoad first fills transAssetTable from the current register and then calls loadData,
' because removeExistTransfer uses that table to drop assets whose OLD_ASSET_CODE is already
' present. Focusing a grid row runs getDataInfo, which fills tempDepreTable before getMoreDetail
' reads it through getDepreDate. The results are kept in the shared fields _depre_rate,
' _depre_type, _status and _depre_date.
Imports System.Data.SqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns for the June to December depreciation values, plus a third grid view, declared
    ''' WithEvents so handlers can be attached with Handles.
    ''' </summary>
    Friend WithEvents colJUN_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colJUL_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAUG_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSEP_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOCT_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNOV_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEC_DEPRE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView

    ''' <summary>
    ''' Re-enables main's TRANSFER menu entry when this form closes.
    ''' </summary>
    Private Sub TRANSFER_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuTRANSFER.Enabled = True
    End Sub

    ''' <summary>
    ''' Uses whichever connection My.Settings.selectedServer picks, opening and closing it here. The
    ''' type and location lookups list every row. The group lookup gets a TYPE_ID filter sorted by
    ''' GROUP_ID, and lkupType_EditValueChanged later refills it with the groups of the chosen type.
    ''' </summary>
    Sub initialData()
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

    ''' <summary>
    ''' lblTotalOldRec is refreshed at once so the cleared text shows before the slower database
    ''' work that follows.
    ''' </summary>
    Private Sub TRANSFER_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTotalOldRec.Text = ""
        lblTotalOldRec.Update()

        Icon = main.Icon
        _server = objIniFile.GetString("SETTING", "SERVER", "dbserver.example")
        _database = objIniFile.GetString("SETTING", "DATABASE", "LORROZA_AS4")
        _user = objIniFile.GetString("SETTING", "USER", "sa")
        _password = objIniFile.GetString("SETTING", "PASSWORD", "YOUR_PASSWORD")
        ' The legacy connection string is built from the ini values and used later only by
        ' btnLoad_Click. The server name also serves as the workstation id.
        sqlconn2.ConnectionString = "workstation id=" & _server & ";packet size=4096;user id=" & _user & _
                ";Password=" & _password & ";data source=" & _server & ";persist security info=False;initial catalog=" & _database
        ' Both register connections take the same string from d.getSqlConnectionString, and only
        ' the one matching the selected server type is set.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        lblProgress.Text = ""
        ProgressBarControl1.Properties.Minimum = 0
        ProgressBarControl1.Position = ProgressBarControl1.Properties.Minimum

        lblProgress2.Text = ""
        ProgressBarControl2.Properties.Minimum = 0
        ProgressBarControl2.Position = ProgressBarControl1.Properties.Minimum

        ' initialData must come after the connection strings above are set, because it opens the
        ' connection at once.
        initialData()
        oldAssetTable.Clear()
    End Sub

    ''' <summary>
    ''' Reads all of ASD02 and ASD03 through the given connection, which the caller must already
    ''' have opened. Each table is cleared before it is filled, so loading again replaces the rows
    ''' instead of adding to them. Any error goes to g.sendError and is not rethrown, so the caller
    ''' carries on with whatever was filled.
    ''' </summary>
    Private Sub loadData(ByVal sqlconnect As SqlConnection)
        Try
            Dim sqlcomm As SqlCommand = New SqlCommand("SELECT ASSET_NO " & _
                                                      " , ACODE " & _
                                                      " , PERCENT_DEPRE " & _
                                                      " , CONVERT(VARCHAR(10), INV_DATE, 103) INV_DATE " & _
                                                      " , REFNO " & _
                                                      " , dbo.KU2ISOALL(OBJECT_NAME) OBJECT_NAME " & _
                                                      " , OBJECT_QTY " & _
                                                      " , OBJECT_PRICE " & _
                                                      " , AMOUNT2 " & _
                                                      " , LAST_AMOUNT " & _
                                                      " , SALES_MONTH " & _
                                                      " , SALES_YEAR " & _
                                                      " , dbo.KU2ISOALL(REM) REM " & _
                                                      " , SALES_AMOUNT " & _
                                                      " , SALES_FLAG " & _
                                                      " FROM ASD02 " & _
                                                      " ORDER BY ASSET_NO ", _
                                                     sqlconnect)
            Dim sqlSelect As SqlDataAdapter = New SqlDataAdapter
            sqlSelect.SelectCommand = sqlcomm
            oldAssetTable.Clear()
            sqlSelect.Fill(oldAssetTable)

            ' The history has one row per asset and year, sorted so that loadDepreHistory and the
            ' year buttons find the years in order.
            Dim sqlcomm2 As SqlCommand = New SqlCommand("SELECT ASSET_NO " & _
                                           " , [YEAR] " & _
                                           " , AMOUNT2 " & _
                                           " , BOY_AMOUNT " & _
                                           " , EOY_AMOUNT " & _
                                           " , ALL_DEPRE " & _
                                           " , JAN_DEPRE " & _
                                           " , FEB_DEPRE " & _
                                           " , MAR_DEPRE " & _
                                           " , APR_DEPRE " & _
                                           " , MAY_DEPRE " & _
                                           " , JUN_DEPRE " & _
                                           " , JUL_DEPRE " & _
                                           " , AUG_DEPRE " & _
                                           " , SEP_DEPRE " & _
                                           " , OCT_DEPRE " & _
                                           " , NOV_DEPRE " & _
                                           " , DEC_DEPRE " & _
                                           " FROM ASD03" & _
                                           " ORDER BY ASSET_NO, [YEAR] ", sqlconnect)

            Dim sqlSelect2 As SqlDataAdapter = New SqlDataAdapter
            sqlSelect2.SelectCommand = sqlcomm2
            depreHistTable.Clear()
            sqlSelect2.Fill(depreHistTable)
            ' Must run after both fills and after btnLoad has filled transAssetTable, otherwise
            ' nothing gets filtered out.
            removeExistTransfer()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
    End Sub

    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        main.Cursor = Cursors.WaitCursor

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, trnAssetSQL, transAssetTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, trnAssetSQL, transAssetTable)
            mysqlconn.Close()
        End If

        ' The legacy database is always read through SqlClient on sqlconn2, whichever server the
        ' current register uses. It is opened and closed here around loadData, which does neither;
        ' a legacy server that cannot be reached is reported instead of ending the program.
        Try
            sqlconn2.Open()
            loadData(sqlconn2)
            ' getDataInfo reads the focused row, so it runs only when exactly one row is selected
            ' after the reload.
            If GridView1.SelectedRowsCount = 1 Then
                getDataInfo()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn2.Close()
        End Try
        main.Cursor = Cursors.Arrow
        ' Clearing the selection afterwards means the next row the user picks drives the detail
        ' panel.
        GridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Copies the focused GridView1 row into the detail boxes. The order matters: loadDepreHistory
    ''' fills tempDepreTable, and getMoreDetail reads it through getDepreDate.
    ''' </summary>
    Private Sub getDataInfo()
        tbxAssetNo.Text = GridView1.GetFocusedRowCellValue("ASSET_NO").ToString
        tbxACode.Text = GridView1.GetFocusedRowCellValue("ACODE").ToString
        tbxDepreRate.Text = GridView1.GetFocusedRowCellValue("PERCENT_DEPRE").ToString
        ' The rate is kept as it appears in the text box, after ToString on the cell value.
        _depre_rate = tbxDepreRate.Text
        tbxBuyDate.Text = GridView1.GetFocusedRowCellValue("INV_DATE").ToString
        tbxVendor.Text = GridView1.GetFocusedRowCellValue("VNAME").ToString
        tbxObjectName.Text = GridView1.GetFocusedRowCellValue("OBJECT_NAME").ToString
        ' A blank quantity or 0 is shown as 1.
        tbxQty.Text = GridView1.GetFocusedRowCellValue("OBJECT_QTY").ToString
        ' CInt turns stored decimal text into a whole number, so 2.00 becomes 2 before the test
        ' for 0 below.
        If tbxQty.Text <> "" Then tbxQty.Text = CInt(tbxQty.Text)
        If tbxQty.Text = "0" Or tbxQty.Text = "" Then
            tbxQty.Text = "1"
        End If
        tbxPrice.Text = GridView1.GetFocusedRowCellValue("AMOUNT2").ToString
        tbxScrapValue.Text = GridView1.GetFocusedRowCellValue("LAST_AMOUNT").ToString
        tbxRemark.Text = GridView1.GetFocusedRowCellValue("REM").ToString

        loadDepreHistory(tbxAssetNo.Text)
        getMoreDetail(tbxAssetNo.Text)
    End Sub

    ''' <summary>
    ''' Turns the asset's codes into labels and stores them in the shared fields. A depreciation
    ''' type other than SL or DB, or a status other than 0, 2 or 4, leaves the matching text box as
    ''' it was, which can be the previous asset's text.
    ''' </summary>
    Private Sub getMoreDetail(ByVal assetNo As String)
        Dim detailArray As String()

        Dim deprType = getDepreType(assetNo)
        _depre_type = deprType
        Select Case deprType
            Case "SL"
                tbxDepreType.Text = "Straight's Line"
            Case "DB"
                tbxDepreType.Text = "Declining Balance"
        End Select

        _status = getStatusFromOldAsset(assetNo)
        Select Case _status
            Case "0"
                tbxStatus.Text = "Available"
            Case "2"
                tbxStatus.Text = "Sold"
            Case "4"
                tbxStatus.Text = "Expired"
        End Select

        Dim statusDetail = getStatusDetail(assetNo)
        ' The status detail is expected as text joined by "@": the part before it is the status
        ' date and the part after it is the detail text. Any parts after the second are ignored.
        detailArray = statusDetail.Split(CChar("@"))
        tbxStDate.Text = detailArray(0)
        tbxStDetail.Text = detailArray(1)

        _depre_date = getDepreDate(assetNo)

        ' The life value depends on both the status and the depreciation type found above, so it
        ' has to be computed last.
        tbxLife.Text = getLifeFromOldAsset(assetNo, _status, deprType)
    End Sub

    ''' <summary>
    ''' Copies the asset's history rows, sorted by ascending year, into tempDepreTable as strings
    ''' and shows the earliest year. clearFormP2 runs first so that an asset with no history shows
    ''' empty month boxes instead of the previous asset's values.
    ''' </summary>
    Private Sub loadDepreHistory(ByVal assetNo As String)
        Dim dr As DataRow()
        dr = depreHistTable.Select("ASSET_NO = '" & assetNo & "' ", "YEAR ASC")
        tempDepreTable.Clear()
        clearFormP2()
        If dr.Length > 0 Then

            Dim r As DataRow
            For i = 0 To dr.Length - 1
                r = tempDepreTable.NewRow
                r("ASSET_NO") = dr(i)("ASSET_NO").ToString
                r("YEAR") = dr(i)("YEAR").ToString
                r("JAN_DEPRE") = dr(i)("JAN_DEPRE").ToString
                r("FEB_DEPRE") = dr(i)("FEB_DEPRE").ToString
                r("MAR_DEPRE") = dr(i)("MAR_DEPRE").ToString
                r("APR_DEPRE") = dr(i)("APR_DEPRE").ToString
                r("MAY_DEPRE") = dr(i)("MAY_DEPRE").ToString
                r("JUN_DEPRE") = dr(i)("JUN_DEPRE").ToString
                r("JUL_DEPRE") = dr(i)("JUL_DEPRE").ToString
                r("AUG_DEPRE") = dr(i)("AUG_DEPRE").ToString
                r("SEP_DEPRE") = dr(i)("SEP_DEPRE").ToString
                r("OCT_DEPRE") = dr(i)("OCT_DEPRE").ToString
                r("NOV_DEPRE") = dr(i)("NOV_DEPRE").ToString
                r("DEC_DEPRE") = dr(i)("DEC_DEPRE").ToString
                r("ALL_DEPRE") = dr(i)("ALL_DEPRE").ToString
                tempDepreTable.Rows.Add(r)
            Next
            ' Row 0 is the earliest year because of the YEAR ASC sort. btnBack and btnNext then
            ' move from it one year at a time.
            tbxYear.Text = tempDepreTable.Rows(0)("YEAR").ToString
            tbxJAN.Text = tempDepreTable.Rows(0)("JAN_DEPRE").ToString
            tbxFEB.Text = tempDepreTable.Rows(0)("FEB_DEPRE").ToString
            tbxMAR.Text = tempDepreTable.Rows(0)("MAR_DEPRE").ToString
            tbxAPR.Text = tempDepreTable.Rows(0)("APR_DEPRE").ToString
            tbxMAY.Text = tempDepreTable.Rows(0)("MAY_DEPRE").ToString
            tbxJUN.Text = tempDepreTable.Rows(0)("JUN_DEPRE").ToString
            tbxJUL.Text = tempDepreTable.Rows(0)("JUL_DEPRE").ToString
            tbxAUG.Text = tempDepreTable.Rows(0)("AUG_DEPRE").ToString
            tbxSEP.Text = tempDepreTable.Rows(0)("SEP_DEPRE").ToString
            tbxOCT.Text = tempDepreTable.Rows(0)("OCT_DEPRE").ToString
            tbxNOV.Text = tempDepreTable.Rows(0)("NOV_DEPRE").ToString
            tbxDEC.Text = tempDepreTable.Rows(0)("DEC_DEPRE").ToString
            tbxALLDEPRE.Text = tempDepreTable.Rows(0)("ALL_DEPRE").ToString
        End If
    End Sub

    ''' <summary>
    ''' For each transferred row, looks up its trimmed OLD_ASSET_CODE in oldAssetTable and removes
    ''' the match. The removal happens only when exactly one row matches, so a code that appears
    ''' more than once in ASD02 stays listed.
    ''' </summary>
    Private Sub removeExistTransfer()
        If transAssetTable.Rows.Count > 0 Then
            Dim assetNo As String
            For Each r As DataRow In transAssetTable.Rows
                assetNo = r("OLD_ASSET_CODE").ToString
                Dim dr As DataRow()
                dr = oldAssetTable.Select("ASSET_NO = '" & assetNo.Trim & "'", "")
                If dr.Length = 1 Then
                    oldAssetTable.Rows.Remove(dr(0))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clears the asset detail boxes that getDataInfo and getMoreDetail fill.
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

    ''' <summary>
    ''' Clears the one-year depreciation boxes that loadDepreHistory and the year buttons fill.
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

    ''' <summary>
    ''' Moves the shown history back exactly one year: from year N it looks only for N-1. If that
    ''' year has no row, nothing changes, so a gap in the history stops navigation there. The year
    ''' box must hold a whole number for CInt.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If tempDepreTable.Rows.Count > 0 Then
            If tbxYear.Text <> "" Then
                Dim currentYear = CInt(tbxYear.Text)
                Dim previousYear = currentYear - 1

                Dim dr As DataRow()
                dr = tempDepreTable.Select("YEAR = '" & previousYear.ToString & "'", "")
                If dr.Length > 0 Then
                    tbxYear.Text = dr(0)("YEAR").ToString
                    tbxJAN.Text = dr(0)("JAN_DEPRE").ToString
                    tbxFEB.Text = dr(0)("FEB_DEPRE").ToString
                    tbxMAR.Text = dr(0)("MAR_DEPRE").ToString
                    tbxAPR.Text = dr(0)("APR_DEPRE").ToString
                    tbxMAY.Text = dr(0)("MAY_DEPRE").ToString
                    tbxJUN.Text = dr(0)("JUN_DEPRE").ToString
                    tbxJUL.Text = dr(0)("JUL_DEPRE").ToString
                    tbxAUG.Text = dr(0)("AUG_DEPRE").ToString
                    tbxSEP.Text = dr(0)("SEP_DEPRE").ToString
                    tbxOCT.Text = dr(0)("OCT_DEPRE").ToString
                    tbxNOV.Text = dr(0)("NOV_DEPRE").ToString
                    tbxDEC.Text = dr(0)("DEC_DEPRE").ToString
                    tbxALLDEPRE.Text = dr(0)("ALL_DEPRE").ToString
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The same as btnBack_Click but looks for N+1. At the latest year, or before a missing year,
    ''' the click does nothing.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If tempDepreTable.Rows.Count > 0 Then
            If tbxYear.Text <> "" Then
                Dim currentYear = CInt(tbxYear.Text)
                Dim nextYear = currentYear + 1
                Dim dr As DataRow()
                dr = tempDepreTable.Select("YEAR = '" & nextYear.ToString & "'", "")
                If dr.Length > 0 Then
                    tbxYear.Text = dr(0)("YEAR").ToString
                    tbxJAN.Text = dr(0)("JAN_DEPRE").ToString
                    tbxFEB.Text = dr(0)("FEB_DEPRE").ToString
                    tbxMAR.Text = dr(0)("MAR_DEPRE").ToString
                    tbxAPR.Text = dr(0)("APR_DEPRE").ToString
                    tbxMAY.Text = dr(0)("MAY_DEPRE").ToString
                    tbxJUN.Text = dr(0)("JUN_DEPRE").ToString
                    tbxJUL.Text = dr(0)("JUL_DEPRE").ToString
                    tbxAUG.Text = dr(0)("AUG_DEPRE").ToString
                    tbxSEP.Text = dr(0)("SEP_DEPRE").ToString
                    tbxOCT.Text = dr(0)("OCT_DEPRE").ToString
                    tbxNOV.Text = dr(0)("NOV_DEPRE").ToString
                    tbxDEC.Text = dr(0)("DEC_DEPRE").ToString
                    tbxALLDEPRE.Text = dr(0)("ALL_DEPRE").ToString
                End If
            End If
        End If
    End Sub

    Private Sub lkupType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lkupType.EditValueChanged
        ' The group lookup is refilled on any change of the type lookup. Choosing "All" removes
        ' the filter and lists every group.
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            If lkupType.Text = "All" Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                ' The type text goes into the filter without quotes, so TYPE_ID is compared as a
                ' number.
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & lkupType.Text, "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the last depreciated month in the asset's latest history year and passes that month
    ''' and year to g.getFullDate. Returns an empty string when tempDepreTable has no rows or no row
    ''' for this asset.
    ''' </summary>
    Function getDepreDate(ByVal assetNo As String) As String
        Dim fullDepreDate As String = String.Empty
        Dim deprePeriod As String = String.Empty
        Dim deprePeriodVal As String = String.Empty
        Dim deprePeriod2 As String = String.Empty
        Dim deprePeriodVal2 As String = String.Empty
        Dim deprePeriodYear As String = String.Empty
        Dim deprePeriodMonth As String = String.Empty
        If tempDepreTable.Rows.Count > 0 Then
            Dim dr As DataRow()
            ' The YEAR DESC sort makes dr(0) the most recent year.
            dr = tempDepreTable.Select("ASSET_NO = '" & assetNo & "'", "YEAR DESC")
            If dr.Length > 0 Then
                deprePeriodYear = dr(0)("YEAR").ToString
                ' Each step pairs a month with the month after it. The loop stops at the first
                ' month with a nonzero value that is followed by a zero. Example: January to
                ' August nonzero and September 0 stops at i = 7, giving month "08".
                For i = 0 To 11
                    Select Case i
                        Case 0
                            deprePeriodVal = dr(0)("JAN_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("FEB_DEPRE").ToString
                            deprePeriodMonth = "01"
                        Case 1
                            deprePeriodVal = dr(0)("FEB_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("MAR_DEPRE").ToString
                            deprePeriodMonth = "02"
                        Case 2
                            deprePeriodVal = dr(0)("MAR_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("APR_DEPRE").ToString
                            deprePeriodMonth = "03"
                        Case 3
                            deprePeriodVal = dr(0)("APR_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("MAY_DEPRE").ToString
                            deprePeriodMonth = "04"
                        Case 4
                            deprePeriodVal = dr(0)("MAY_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("JUN_DEPRE").ToString
                            deprePeriodMonth = "05"
                        Case 5
                            deprePeriodVal = dr(0)("JUN_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("JUL_DEPRE").ToString
                            deprePeriodMonth = "06"
                        Case 6
                            deprePeriodVal = dr(0)("JUL_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("AUG_DEPRE").ToString
                            deprePeriodMonth = "07"
                        Case 7
                            deprePeriodVal = dr(0)("AUG_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("SEP_DEPRE").ToString
                            deprePeriodMonth = "08"
                        Case 8
                            deprePeriodVal = dr(0)("SEP_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("OCT_DEPRE").ToString
                            deprePeriodMonth = "09"
                        Case 9
                            deprePeriodVal = dr(0)("OCT_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("NOV_DEPRE").ToString
                            deprePeriodMonth = "10"
                        Case 10
                            deprePeriodVal = dr(0)("NOV_DEPRE").ToString
                            deprePeriodVal2 = dr(0)("DEC_DEPRE").ToString
                            deprePeriodMonth = "11"
                        Case 11
                            deprePeriodVal = dr(0)("DEC_DEPRE").ToString
                            ' December is paired with itself, so its test never stops the loop.
                            ' When no earlier month ends it, the loop runs to the end and the
                            ' month stays "12", including when every month is 0.
                            deprePeriodVal2 = dr(0)("DEC_DEPRE").ToString
                            deprePeriodMonth = "12"
                    End Select
                    If deprePeriodVal <> 0 Then
                        If deprePeriodVal2 = 0 Then
                            Exit For
                        End If
                    End If
                Next
                fullDepreDate = g.getFullDate(deprePeriodMonth, deprePeriodYear)
            Else
                fullDepreDate = ""
            End If
        End If
        Return fullDepreDate
    End Function

End Class
