' Turns the items of a purchase document into fixed-asset records with depreciation settings. On
' load the form sets the connection string, clears its tables, fills the type, group and location
' lookups, and gives the purchase-number box its query templates. Entering or leaving a purchase
' number loads that purchase's items into DT_PURCHASE. Importing copies the selected items into
' assetTable with default values, and grid edits keep each row's expiry date and depreciation rate
' in step. Saving validates every non-deleted row and then inserts all of them in one SQL Server
' transaction through two stored procedures. The purchase queries and the save go through sqlconn,
' which is opened and closed around each operation rather than held open.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports System.Globalization

Public Class AM06
    Dim gen As New generalClass
    Dim depre As New depreClass
    Dim db As New dbClass
    Dim mysqlconn As New MySqlConnection
    Dim sqlconn As New SqlConnection
    ''' <summary>
    ''' Query templates handed to TbxPS_NO.InitControlCustom in AM06_Load; '_@KEY' is a placeholder
    ''' token inside the SQL text. The search and count templates match PS_NO by prefix, and the up
    ''' and down templates take the nearest PS_NO above or below the key.
    ''' </summary>
    Dim SearchQueryTemplatePCODE As String = " SELECT PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                & " WHERE PS_NO LIKE '_@KEY' + '%' and ACTYPE = '0' " _
                                & " ORDER BY PS_NO DESC "
    Dim CountItemTemplatePCODE As String = " SELECT COUNT(*) ITEM_COUNT FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                & " WHERE PS_NO LIKE '_@KEY' + '%' and ACTYPE = '0' "
    Dim GetTopQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                & " ORDER BY PS_NO ASC "
    Dim GetUpQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                & " WHERE PS_NO  > '_@KEY' and ACTYPE = '0'" _
                                & " ORDER BY PS_NO ASC "
    Dim GetLastQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE" _
                                & " where ACTYPE = '0' " _
                                & " ORDER BY PS_NO DESC "
    Dim GetDownQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                & " WHERE PS_NO  < '_@KEY' and ACTYPE = '0'" _
                                & " ORDER BY PS_NO DESC "
    Dim IsExistQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " _
                                   & " WHERE PS_NO = '_@KEY' and ACTYPE = '0' "

    ''' <summary>
    ''' Empties both the imported asset rows and the loaded purchase items and disables saving, so
    ''' rows from an earlier purchase cannot be saved. Called on load, on every purchase-number
    ''' change or leave, and by the Clear button.
    ''' </summary>
    Private Sub Clearcontrol()
        assetTable.Clear()
        DT_PURCHASE.Clear()
        btnSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills the three lookup tables over whichever connection the selectedServer setting picks,
    ''' opening it once for all three queries and closing it in Finally even when one fails. A
    ''' failure is only shown in a message box, and the blank rows below are still added.
    ''' </summary>
    Private Sub InitControl()
        Dim newTypeRow As DataRow
        Dim newGroupRow As DataRow
        Dim newLocationRow As DataRow
        Dim typeCmdText As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE " _
                                    & "ORDER BY TYPE_ID ASC"
        Dim groupCmdText As String = "SELECT TYPE_ID, GROUP_ID, GROUP_NAME_ENG FROM ASSET_GROUP " _
                                    & "ORDER BY GROUP_ID ASC"
        Dim locationCmdText As String = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION " _
                                    & "ORDER BY LOCATION_ID ASC"
        If My.Settings.selectedServer = "SQL Server" Then
            Try
                sqlconn.Open()
                gen.fillDataTableForSQL(sqlconn, typeCmdText, typeTable)
                gen.fillDataTableForSQL(sqlconn, groupCmdText, groupTable)
                gen.fillDataTableForSQL(sqlconn, locationCmdText, locationTable)
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            Try
                mysqlconn.Open()
                gen.fillDataTableForMySQL(mysqlconn, typeCmdText, typeTable)
                gen.fillDataTableForMySQL(mysqlconn, groupCmdText, groupTable)
                gen.fillDataTableForMySQL(mysqlconn, locationCmdText, locationTable)
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        '** Add New empty row in the type lookup data table
        newTypeRow = typeTable.NewRow()
        ' The blank row at index 0 gives the lookup an empty choice; ValidateRow rejects an empty
        ' ASSET_TYPE, so choosing it cannot be saved.
        newTypeRow("TYPE_ID") = ""
        newTypeRow("TYPE_NAME_ENG") = ""
        typeTable.Rows.InsertAt(newTypeRow, 0)
        '** Add New empty row in the type lookup data table

        Me.ResType.DataSource = typeTable
        ' Display and value members are both the ID, so the grid cell stores exactly the code it
        ' shows.
        Me.ResType.DisplayMember = "TYPE_ID"
        Me.ResType.ValueMember = "TYPE_ID"
        Me.ResType.PopulateColumns()

        '** Add New empty row in the group lookup data table
        newGroupRow = groupTable.NewRow()
        newGroupRow("GROUP_ID") = ""
        ' The blank group row belongs to no type, so its TYPE_ID is DBNull rather than an empty
        ' string.
        newGroupRow("TYPE_ID") = DBNull.Value
        newGroupRow("GROUP_NAME_ENG") = ""
        groupTable.Rows.InsertAt(newGroupRow, 0)
        '** Add New empty row in the group lookup data table

        Me.ResGroup.DisplayMember = "GROUP_ID"
        Me.ResGroup.ValueMember = "GROUP_ID"
        Me.ResGroup.DataSource = groupTable
        Me.ResGroup.PopulateColumns()

        '** Add New empty row in the location lookup data table
        newLocationRow = locationTable.NewRow()
        newLocationRow("LOCATION_ID") = ""
        newLocationRow("LOCATION_NAME_ENG") = ""
        locationTable.Rows.InsertAt(newLocationRow, 0)
        '** Add New empty row in the location lookup data table

        Me.ResLocation.DisplayMember = "LOCATION_ID"
        Me.ResLocation.ValueMember = "LOCATION_ID"
        Me.ResLocation.DataSource = locationTable
        Me.ResLocation.PopulateColumns()
    End Sub

    ''' <summary>
    ''' Checks every required field without stopping at the first failure, so the user gets one
    ''' message per missing field. Numeric fields go through Val, so text that is not a number
    ''' counts as 0 and is rejected; "abc" in QTY gives 0 and fails. TableIndex is the row's
    ''' position in assetTable and is used to move grid focus to the failing row.
    ''' </summary>
    Private Function ValidateRow(ByVal Row As DataRow, ByVal TableIndex As Integer) As Boolean
        Dim Result As Boolean = True
        If Row("ASSET_TYPE").ToString() = "" Then
            MsgBox("กรุณาระบุประเภทของทรัพย์สิน [Asset Type]")
            Result = False
        End If
        If Row("ASSET_GROUP").ToString() = "" Then
            MsgBox("กรุณาระบุกลุ่มของทรัพย์สิน [Asset Group]")
            Result = False
        End If
        If Row("ASSET_LOCATION").ToString() = "" Then
            MsgBox("กรุณาระบุสถานที่เก็บทรัพย์สิน [Asset Location]")
            Result = False
        End If
        If Row("MODEL_THA").ToString() = "" Then
            MsgBox("กรุณาระบุคำอธิบายทรัพย์สินภาษาไทย [Model (THA)]")
            Result = False
        End If
        If Row("MODEL_ENG").ToString() = "" Then
            MsgBox("กรุณาระบุคำอธิบายทรัพย์สินภาษาอังกฤษ [Model (ENG)]")
            Result = False
        End If
        If Val(Row("BUY_PRICE").ToString()) = 0 Then
            MsgBox("กรุณาระบุราคาซื้อสุทธิ [Buy Price]")
            Result = False
        End If
        If Val(Row("CAL_PRICE").ToString()) = 0 Then
            MsgBox("กรุณาระบุราคาที่ใช้คิดค่าเสื่อมราคา [Calc. Price]")
            Result = False
        End If
        If Val(Row("QTY").ToString()) = 0 Then
            MsgBox("กรุณาระบุจำนวนทรัพย์สิน [Qty]")
            Result = False
        End If
        If Val(Row("LIFE").ToString()) = 0 Then
            MsgBox("กรุณาระบุอายุของทรัพย์สิน [Life]")
            Result = False
        End If
        If Row("BUY_DATE").ToString() = "" Then
            MsgBox("กรุณาระบุวันที่ซื้อทรัพย์สิน [Buy Date]")
            Result = False
        End If
        ' Focus moves only when this row failed, which leaves the cursor on the last invalid row
        ' that btnSave_Click checked.
        If Not Result Then
            Me.GridView1.FocusedRowHandle = Me.GridView1.GetRowHandle(TableIndex)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Inserts every non-deleted asset row, plus its depreciation record, in one transaction. Both
    ''' commands and their parameter lists are built once before the loop, and only their values are
    ''' reset for each row. A message appears only after the commit; any exception skips the commit
    ''' and is shown to the user.
    ''' </summary>
    Private Sub saveDataForSQL()
        Dim commandInsertAssetTable As SqlCommand
        Dim commandInsertDepreTable As SqlCommand
        Dim transactionSet As SqlTransaction
        Try
            sqlconn.Open()
            transactionSet = sqlconn.BeginTransaction()
            'Insert data to assetTable
            commandInsertAssetTable = sqlconn.CreateCommand()
            commandInsertAssetTable.CommandText = "[AM06_SAVE_ITEM_DATA]"
            commandInsertAssetTable.CommandType = CommandType.StoredProcedure
            commandInsertAssetTable.Transaction = transactionSet
            With commandInsertAssetTable.Parameters
                .AddWithValue("@P_ACTION", "A")
                ' Parameters declared with a type but no value here are filled in per row inside
                ' the loop; those given DBNull or a constant keep that value for every row.
                .Add("@P_ASSET_CODE", SqlDbType.VarChar, 12)
                .Add("@P_ASSET_TYPE", SqlDbType.VarChar, 20)
                .Add("@P_ASSET_GROUP", SqlDbType.VarChar, 20)
                .Add("@P_ASSET_LOCATION", SqlDbType.VarChar, 20)
                .AddWithValue("@P_RESP_USER_ID", DBNull.Value)
                .AddWithValue("@P_AC_CODE", DBNull.Value)
                .AddWithValue("@P_AC_CODE_DEPRE", DBNull.Value)
                .AddWithValue("@P_AC_CODE_ACC", DBNull.Value)
                .AddWithValue("@P_PURCHASE_CODE", DBNull.Value)
                .Add("@P_MODEL_THA", SqlDbType.VarChar, 255) 'MODEL_THA
                .Add("@P_MODEL_ENG", SqlDbType.VarChar, 255) 'MODEL_ENG
                .Add("@P_QTY", SqlDbType.Int) 'QTY
                .Add("@P_BUY_PRICE", SqlDbType.Decimal) 'BUY_PRICE
                .Add("@P_CAL_PRICE", SqlDbType.Decimal) 'CAL_PRICE
                .Add("@P_BUY_DATE", SqlDbType.VarChar, 10) 'BUY_DATE
                .Add("@P_LIFE", SqlDbType.Int) 'LIFE
                .Add("@P_EXPIRE_DATE", SqlDbType.VarChar, 10) 'EXPIRE_DATE
                .Add("@P_REFERENCE", SqlDbType.VarChar, 255) 'REFERENCE
                .Add("@P_REMARK", SqlDbType.VarChar, 255) 'REMARK
                .Add("@P_IMAGE", SqlDbType.Image)
                .Item("@P_IMAGE").Value = DBNull.Value 'IMAGE
                .Add("@P_STATUS", SqlDbType.VarChar, 10) ' STATUS
                .AddWithValue("@P_STATUS_DATE", DBNull.Value) ' STATUS_DATE
                .AddWithValue("@P_STATUS_DETAIL", DBNull.Value) ' STATUS_DETAIL
                .AddWithValue("@P_INSTALL_DATE", DBNull.Value) ' INSTALL_DATE
                .AddWithValue("@P_CANCEL_FLAG", DBNull.Value) ' CANCEL_FLAG
                .AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value) ' OLD_ASSET_CODE
                .Add("@P_PS_NO", SqlDbType.VarChar, 20) ' PS_NO
                .Add("@P_PS_ITEM", SqlDbType.VarChar, 20) ' PS_ITEM
                .AddWithValue("@P_USER_ID", "Admin")
                'Output parameter
                .Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
                .Item("@O_ASSET_CODE").Direction = ParameterDirection.Output
            End With

            'Insert data to depreTable
            commandInsertDepreTable = sqlconn.CreateCommand()
            commandInsertDepreTable.CommandText = "[AM01_SAVE_DEPRE_DATA]"
            commandInsertDepreTable.CommandType = CommandType.StoredProcedure
            commandInsertDepreTable.Transaction = transactionSet
            ' Every depreciation parameter is sent as VarChar, so numeric values such as the rate
            ' and scrap value travel as text.
            With commandInsertDepreTable.Parameters
                .AddWithValue("@P_ACTION", "A")
                .Add("@P_ASSET_CODE", SqlDbType.VarChar, 100)
                .Add("@P_DEPRE_TYPE", SqlDbType.VarChar, 100)
                .Add("@P_DEPRE_RATE", SqlDbType.VarChar, 100)
                .Add("@P_DEPRE_DATE", SqlDbType.VarChar, 100)
                .Add("@P_DEPRE_TOTAL", SqlDbType.VarChar, 100)
                .Add("@P_DIV_FLAG", SqlDbType.VarChar, 100)
                .Add("@P_SCRAP_VALUE", SqlDbType.VarChar, 100)
                .Add("@P_SCRAP_FLAG", SqlDbType.VarChar, 100)
                .AddWithValue("@P_TRANS_FLAG", DBNull.Value)
                .AddWithValue("@P_USER_ID", "Admin")
            End With
            ' Rows marked Deleted are skipped. BtnImport_Click accepts changes, so imported rows
            ' are Unchanged rather than Added.
            For Each row As DataRow In assetTable.Rows
                If row.RowState <> DataRowState.Deleted Then
                    'Insert data to assetTable
                    commandInsertAssetTable.Parameters("@P_ASSET_CODE").Value = row("ASSET_GROUP").ToString() & "-"
                    commandInsertAssetTable.Parameters("@P_ASSET_TYPE").Value = row("ASSET_TYPE")
                    commandInsertAssetTable.Parameters("@P_ASSET_GROUP").Value = row("ASSET_GROUP")
                    commandInsertAssetTable.Parameters("@P_ASSET_LOCATION").Value = row("ASSET_LOCATION")
                    commandInsertAssetTable.Parameters("@P_MODEL_THA").Value = row("MODEL_THA")
                    commandInsertAssetTable.Parameters("@P_MODEL_ENG").Value = row("MODEL_ENG")
                    commandInsertAssetTable.Parameters("@P_QTY").Value = Val(row("QTY").ToString())
                    commandInsertAssetTable.Parameters("@P_BUY_PRICE").Value = Val(row("BUY_PRICE").ToString())
                    commandInsertAssetTable.Parameters("@P_CAL_PRICE").Value = Val(row("CAL_PRICE").ToString())
                    ' Dates in the grid are held in the form's own text format and converted by
                    ' DateFunction.ThDate2DBDate before being sent.
                    commandInsertAssetTable.Parameters("@P_BUY_DATE").Value = DateFunction.ThDate2DBDate(row("BUY_DATE").ToString())
                    commandInsertAssetTable.Parameters("@P_LIFE").Value = row("LIFE")
                    commandInsertAssetTable.Parameters("@P_EXPIRE_DATE").Value = DateFunction.ThDate2DBDate(row("EXPIRE_DATE").ToString())
                    commandInsertAssetTable.Parameters("@P_REFERENCE").Value = row("REFERENCE")
                    commandInsertAssetTable.Parameters("@P_REMARK").Value = row("REMARK")
                    ' STATUS is stored as the position of the row's text within ResStatus.Items,
                    ' turned into a string. If "Available" is the first item it is sent as "0";
                    ' text that is not in the list gives "-1".
                    commandInsertAssetTable.Parameters("@P_STATUS").Value = ResStatus.Items.IndexOf(row("STATUS")).ToString()
                    commandInsertAssetTable.Parameters("@P_PS_NO").Value = row("PS_NO")
                    commandInsertAssetTable.Parameters("@P_PS_ITEM").Value = row("PS_ITEM")
                    commandInsertAssetTable.ExecuteNonQuery()
                    'Insert data to assetTable

                    'Fetch inserted data from assetTable
                    row("ASSET_CODE") = commandInsertAssetTable.Parameters("@O_ASSET_CODE").Value
                    'Fetch inserted data from assetTable

                    'Insert data to depreTable
                    commandInsertDepreTable.Parameters("@P_ASSET_CODE").Value = row("ASSET_CODE")
                    commandInsertDepreTable.Parameters("@P_DEPRE_TYPE").Value = row("DEPRE_TYPE")
                    commandInsertDepreTable.Parameters("@P_DEPRE_RATE").Value = row("DEPRE_RATE")
                    ' Depreciation date and total always start empty for a newly imported asset.
                    commandInsertDepreTable.Parameters("@P_DEPRE_DATE").Value = DBNull.Value
                    commandInsertDepreTable.Parameters("@P_DEPRE_TOTAL").Value = DBNull.Value
                    commandInsertDepreTable.Parameters("@P_SCRAP_VALUE").Value = row("SCRAP_VALUE")
                    commandInsertDepreTable.Parameters("@P_SCRAP_FLAG").Value = row("SCRAP_FLAG")
                    commandInsertDepreTable.Parameters("@P_DIV_FLAG").Value = row("DIV_FLAG")
                    commandInsertDepreTable.ExecuteNonQuery()
                    'Insert data to depreTable
                End If
            Next

            ' Committing once after the loop makes the batch all-or-nothing. No rollback is called
            ' explicitly; on an exception, closing the connection in Finally discards the
            ' uncommitted transaction.
            transactionSet.Commit()

            gen.sendOK("บันทึกข้อมูลเรียบร้อย")
            ' Saving is disabled only after a successful commit, so the same rows cannot be
            ' inserted twice. After a failure it stays enabled so the user can retry.
            Me.btnSave.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlconn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Re-enables the main form's AM06 menu entry once this form closes.
    ''' </summary>
    Private Sub AM06_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        main.mnuAM06.Enabled = True
    End Sub

    ''' <summary>
    ''' The connection string has to be set before InitControl, which opens the connection, and
    ''' before TbxPS_NO receives sqlconn.
    ''' </summary>
    Private Sub AM06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = db.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = db.getSqlConnectionString()
        End If
        Me.Icon = main.Icon
        Call Clearcontrol()
        Call InitControl()
        Me.TbxPS_NO.InitControlCustom(sqlconn, "PS_NO", "", SearchQueryTemplatePCODE, CountItemTemplatePCODE, _
                                      GetTopQryTemplatePCODE, GetUpQryTemplatePCODE, _
                                      GetLastQryTemplatePCODE, GetDownQryTemplatePCODE, _
                                      IsExistQryTemplatePCODE)
        Me.TbxPS_NO.popupTextbox.BackColor = Color.PeachPuff
    End Sub

    ''' <summary>
    ''' Reloads the purchase items whenever the purchase-number key changes. Clearcontrol runs
    ''' first, so both imported asset rows and old items are dropped even when the new text is
    ''' blank.
    ''' </summary>
    Private Sub TbxPS_NO_KeyChange(ByVal key As String) Handles TbxPS_NO.KeyChange
        Call Clearcontrol()
        If Me.TbxPS_NO.Text.Trim() <> "" Then
            Try
                Dim da As New SqlDataAdapter
                da.SelectCommand = sqlconn.CreateCommand
                ' Joins the purchase header, its items and the product codes for one PS_NO with
                ' ACTYPE '0'. Style 103 turns the invoice date into dd/mm/yyyy text for BUY_DATE,
                ' and ISNULL turns a missing quantity or price into 0.
                da.SelectCommand.CommandText = " SELECT P.PS_NO, CONVERT(VARCHAR(10), P.INV_DATE, 103) BUY_DATE  " _
                                            & vbTab & vbTab & ", PO.ITEM, PC.PNAME MODEL_THA, PC.PNAME_ENG MODEL_ENG, ISNULL(PO.PQTY,0) QTY, ISNULL(PO.PPRC,0) BUY_PRICE  " _
                                            & "FROM LORROZA_PURCHASE.dbo.PS_PURCHASE P, LORROZA_PURCHASE.dbo.PS_PURCHASE_ITEM PO, LORROZA_PURCHASE.dbo.PS_PRODUCT_CODE PC  " _
                                            & "WHERE P.PS_NO = PO.PS_NO  " _
                                            & "  and P.ACTYPE = '0'  " _
                                            & "  and PO.PCODE = PC.PCODE  " _
                                            & "  and P.PS_NO = @PS_NO "
                da.SelectCommand.Parameters.AddWithValue("@PS_NO", Me.TbxPS_NO.Text.Trim())
                Me.DT_PURCHASE.Clear()
                ' Fill opens and closes sqlconn itself because the connection is closed at this
                ' point.
                da.Fill(Me.DT_PURCHASE)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Runs the same lookup as TbxPS_NO_KeyChange when focus leaves the box. Because it also calls
    ''' Clearcontrol, leaving the box discards any imported rows that have not been saved.
    ''' </summary>
    Private Sub TbxPS_NO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxPS_NO.Leave
        Call Clearcontrol()
        If Me.TbxPS_NO.Text.Trim() <> "" Then
            Try
                Dim da As New SqlDataAdapter
                da.SelectCommand = sqlconn.CreateCommand
                da.SelectCommand.CommandText = " SELECT P.PS_NO, CONVERT(VARCHAR(10), P.INV_DATE, 103) BUY_DATE  " _
                                            & vbTab & vbTab & ", PO.ITEM, PC.PNAME MODEL_THA, PC.PNAME_ENG MODEL_ENG, ISNULL(PO.PQTY,0) QTY, ISNULL(PO.PPRC,0) BUY_PRICE  " _
                                            & "FROM LORROZA_PURCHASE.dbo.PS_PURCHASE P, LORROZA_PURCHASE.dbo.PS_PURCHASE_ITEM PO, LORROZA_PURCHASE.dbo.PS_PRODUCT_CODE PC  " _
                                            & "WHERE P.PS_NO = PO.PS_NO  " _
                                            & "  and P.ACTYPE = '0'  " _
                                            & "  and PO.PCODE = PC.PCODE  " _
                                            & "  and P.PS_NO = @PS_NO "
                da.SelectCommand.Parameters.AddWithValue("@PS_NO", Me.TbxPS_NO.Text.Trim())
                Me.DT_PURCHASE.Clear()
                da.Fill(Me.DT_PURCHASE)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Creates one asset row for each purchase item selected in GridView2. Every row starts with
    ''' quantity 1, life 1, straight-line ("SL") depreciation and a calculation price equal to the
    ''' buy price. Changes are accepted at the end and saving is enabled.
    ''' </summary>
    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImport.Click
        Dim y As Integer
        Dim newRow As DataRow
        Dim purchaseRow As DataRow

        ' Nothing is imported without a selection; focus goes back to the purchase grid instead.
        If Me.GridView2.SelectedRowsCount = 0 Then
            MsgBox("กรุณาเลือก ทรัพย์สินที่ต้องการนำเข้าในตารางด้านบนก่อน")
            Me.GridControl2.Focus()
            Return
        End If


        For y = 0 To Me.GridView2.SelectedRowsCount - 1
            newRow = assetTable.NewRow()
            ' Selected row handles are mapped to data-source indexes, so sorting or grouping in
            ' GridView2 still picks the matching DT_PURCHASE row.
            purchaseRow = DT_PURCHASE.Rows(Me.GridView2.GetDataSourceRowIndex(Me.GridView2.GetSelectedRows()(y)))

            newRow("MODEL_THA") = purchaseRow("MODEL_THA")
            newRow("MODEL_ENG") = purchaseRow("MODEL_ENG")
            ' Quantity is fixed at 1 whatever quantity was purchased, so each imported row stands
            ' for a single asset.
            newRow("QTY") = 1
            newRow("BUY_DATE") = purchaseRow("BUY_DATE")
            newRow("BUY_PRICE") = purchaseRow("BUY_PRICE")
            newRow("CAL_PRICE") = purchaseRow("BUY_PRICE")
            newRow("SCRAP_VALUE") = 1
            newRow("LIFE") = 1
            ' With life 1, the expiry date is the day before the same calendar day one year after
            ' the buy date.
            newRow("EXPIRE_DATE") = CalExpireDate(purchaseRow("BUY_DATE").ToString(), _
                                                  CInt(newRow("LIFE")))
            newRow("STATUS") = "Available"
            newRow("DEPRE_TYPE") = "SL"
            ' The rate is stored unrounded here, while GridView1_CellValueChanging rounds it to
            ' two decimals when it recalculates.
            newRow("DEPRE_RATE") = depre.getDepreRate("SL", CInt(Val(newRow("LIFE").ToString())))
            newRow("SCRAP_FLAG") = "EX"
            newRow("DIV_FLAG") = "D"
            newRow("PS_NO") = purchaseRow("PS_NO")
            newRow("PS_ITEM") = purchaseRow("ITEM")
            assetTable.Rows.Add(newRow)
        Next
        assetTable.AcceptChanges()
        btnSave.Enabled = True
    End Sub
    ''' <summary>
    ''' Converts the form's date text to the database format and parses it with en-US culture. It
    ''' then steps back one day and adds Life years, and returns the result as dd/MM/yyyy text. With
    ''' Life 5, the result is the day before the buy date's anniversary five years later. Text that
    ''' cannot be parsed throws.
    ''' </summary>
    Private Function CalExpireDate(ByVal BuyDate As String, ByVal Life As Integer) As String
        Dim newBuyDate As DateTime = DateTime.Parse(DateFunction.ThDate2DBDate(BuyDate), New CultureInfo("en-US"))
        Dim newExpireDate As DateTime = newBuyDate.AddDays(-1)
        newExpireDate = newExpireDate.AddYears(Life)
        Return newExpireDate.ToString("dd/MM/yyyy", New CultureInfo("en-US"))
    End Function

    ''' <summary>
    ''' Keeps EXPIRE_DATE and DEPRE_RATE in step while a cell is being edited. BuyDate, Life and
    ''' DepreType are read from the row before the edit is committed, so each branch takes the new
    ''' value from e.Value and the other inputs from the row.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As Object, ByVal e As CellValueChangedEventArgs) Handles GridView1.CellValueChanging
        Dim BuyDate As String = GridView1.GetRowCellValue(e.RowHandle, "BUY_DATE").ToString()
        Dim Life As Integer = CInt(Val(GridView1.GetRowCellValue(e.RowHandle, "LIFE").ToString()))
        Dim DepreType As String = GridView1.GetRowCellValue(e.RowHandle, "DEPRE_TYPE").ToString()
        If (e.Column Is Me.GridView1.Columns("BUY_DATE")) Then
            ' A blank buy date or a zero life clears both derived cells to DBNull instead of
            ' computing them.
            If (e.Value.ToString() <> "" And Life <> 0) Then
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", CalExpireDate(CStr(e.Value), Life))
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(depre.getDepreRate(DepreType, Life), 2))
            Else
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", DBNull.Value)
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", DBNull.Value)
            End If
        End If
        If (e.Column Is Me.GridView1.Columns("LIFE")) Then
            ' The new life comes from e.Value and the existing buy date from the row; life 0 or a
            ' blank date clears both derived cells.
            If (e.Value <> 0 And BuyDate <> "") Then
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", CalExpireDate(BuyDate, CInt(e.Value)))
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(depre.getDepreRate(DepreType, CInt(e.Value)), 2))
            Else
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", DBNull.Value)
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", DBNull.Value)
            End If
        End If
        If (e.Column Is Me.GridView1.Columns("DEPRE_TYPE")) Then
            ' Changing the depreciation type only recalculates the rate, using the row's current
            ' life; the expiry date does not depend on the type.
            GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(depre.getDepreRate(e.Value.ToString(), Life), 2))
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call Clearcontrol()
    End Sub

    ''' <summary>
    ''' Validates every non-deleted row before saving anything. Because ValidateRow is called before
    ''' the non-short-circuit And, each row is still checked after an earlier one fails, so all of
    ''' its messages appear. The save runs only when every row passes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim i As Integer
        Dim Result As Boolean = True
        For i = 0 To assetTable.Rows.Count - 1
            If assetTable.Rows(i).RowState <> DataRowState.Deleted Then
                Result = Me.ValidateRow(assetTable.Rows(i), i) And Result
            End If
        Next

        If Result Then
            Call saveDataForSQL()
        End If
    End Sub
End Class
