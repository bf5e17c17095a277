' Windows form that turns the lines of a purchase document into new fixed-asset records with their
' depreciation settings. On load it fills the type, group and location lookup tables and sets up
' the purchase-number search box. Entering or leaving that box loads the document's lines into
' DT_PURCHASE, which GridView2 shows. Import copies the selected lines into assetTable with
' default values, and the user edits them in GridView1 while CellValueChanging keeps expiry date
' and rate in step. Save validates every row, then writes each asset and its depreciation record
' inside one SQL Server transaction, linking the two by the code the asset procedure returns.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class AM06
    Dim g As New generalClass
    Dim d As New depreClass
    Dim s As New dbClass
    ''' <summary>
    ''' One connection of each kind lives as long as the form. Load sets the connection string, and
    ''' each method opens and closes the connection around its own work, so no method may assume it
    ''' is already open.
    ''' </summary>
    Dim mysqlconn As New MySqlConnection
    Dim sqlconn As New SqlConnection

#Region "Control Clear & Initial"

    ''' <summary>
    ''' Empties both grids' tables and disables Save, so Save is only enabled again once an import
    ''' has put rows into assetTable.
    ''' </summary>
    Private Sub Clearcontrol()

        assetTable.Clear()
        DT_PURCHASE.Clear()
        btnSave.Enabled = False

    End Sub

    ''' <summary>
    ''' Builds the data sources for the type, group and location drop-downs used inside GridView1.
    ''' It must run after Load has set the connection string, because it opens the connection
    ''' itself.
    ''' </summary>
    Private Sub InitControl()

        Dim typeSQL, groupSQL, locationSQL As String

        typeSQL = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
        groupSQL = "SELECT TYPE_ID, GROUP_ID, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
        locationSQL = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"

        ' The three lookups share one Open and Close. An exception stops the lookups still to run
        ' and is shown in a message box, and Finally closes the connection either way.
        If My.Settings.selectedServer = "SQL Server" Then

            Try
                sqlconn.Open()
                g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
                g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)
                g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                sqlconn.Close()
            End Try

        Else

            Try
                mysqlconn.Open()
                g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
                g.fillDataTableForMySQL(mysqlconn, groupSQL, groupTable)
                g.fillDataTableForMySQL(mysqlconn, locationSQL, locationTable)

            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' Add Blank Row
        Dim newtypeRow As DataRow
        ' An empty row is inserted at position 0 even when the lookups failed, so each drop-down
        ' always offers a blank choice first. That blank choice leaves the field as an empty
        ' string, which ValidateRow then rejects.
        newtypeRow = typeTable.NewRow
        newtypeRow("TYPE_ID") = ""
        newtypeRow("TYPE_NAME_ENG") = ""
        typeTable.Rows.InsertAt(newtypeRow, 0)

        ' Form Type ResRepo
        ResType.DataSource = typeTable
        ResType.DisplayMember = "TYPE_ID"
        ResType.ValueMember = "TYPE_ID"
        ResType.PopulateColumns()

        ' Add Blank Row
        Dim newGroupRow As DataRow
        newGroupRow = groupTable.NewRow
        newGroupRow("GROUP_ID") = ""
        ' The blank group row gets a null TYPE_ID rather than an empty string, so it belongs to no
        ' asset type.
        newGroupRow("TYPE_ID") = DBNull.Value
        newGroupRow("GROUP_NAME_ENG") = ""
        groupTable.Rows.InsertAt(newGroupRow, 0)

        ' Form ResGroup
        ResGroup.DisplayMember = "GROUP_ID"
        ResGroup.ValueMember = "GROUP_ID"
        ResGroup.DataSource = groupTable
        ResGroup.PopulateColumns()

        ' Add Blank Row
        Dim newLocationRow As DataRow
        newLocationRow = locationTable.NewRow
        newLocationRow("LOCATION_ID") = ""
        newLocationRow("LOCATION_NAME_ENG") = ""
        locationTable.Rows.InsertAt(newLocationRow, 0)

        ' Form ResLocation
        ResLocation.DisplayMember = "LOCATION_ID"
        ResLocation.ValueMember = "LOCATION_ID"
        ResLocation.DataSource = locationTable
        ResLocation.PopulateColumns()

    End Sub

#End Region

#Region "Validate Row"

    ''' <summary>
    ''' Checks one asset row for required fields and reports every missing one, with no early exit;
    ''' a row lacking type, group and location raises three separate message boxes. TableIndex is
    ''' the row's position in assetTable and is used to move GridView1's focus to that row when it
    ''' fails.
    ''' </summary>
    Private Function ValidateRow(ByVal Row As DataRow, ByVal TableIndex As Integer) As Boolean

        Dim retBool As Boolean = True

        If Row("ASSET_TYPE").ToString = "" Then
            MsgBox("กรุณาระบุประเภทของทรัพย์สิน [Asset Type]")
            retBool = False
        End If

        If Row("ASSET_GROUP").ToString = "" Then
            MsgBox("กรุณาระบุกลุ่มของทรัพย์สิน [Asset Group]")
            retBool = False
        End If

        If Row("ASSET_LOCATION").ToString = "" Then
            MsgBox("กรุณาระบุสถานที่เก็บทรัพย์สิน [Asset Location]")
            retBool = False
        End If

        If Row("MODEL_THA").ToString = "" Then
            MsgBox("กรุณาระบุคำอธิบายทรัพย์สินภาษาไทย [Model (THA)]")
            retBool = False
        End If

        If Row("MODEL_ENG").ToString = "" Then
            MsgBox("กรุณาระบุคำอธิบายทรัพย์สินภาษาอังกฤษ [Model (ENG)]")
            retBool = False
        End If

        ' Val returns 0 for blank or non-numeric text, so "abc" fails here while "12abc" reads as
        ' 12 and passes. A negative value passes as well.
        If Val(Row("BUY_PRICE").ToString) = 0 Then
            MsgBox("กรุณาระบุราคาซื้อสุทธิ [Buy Price]")
            retBool = False
        End If

        If Val(Row("CAL_PRICE").ToString) = 0 Then
            MsgBox("กรุณาระบุราคาที่ใช้คิดค่าเสื่อมราคา [Calc. Price]")
            retBool = False
        End If

        If Val(Row("QTY").ToString) = 0 Then
            MsgBox("กรุณาระบุจำนวนทรัพย์สิน [Qty]")
            retBool = False
        End If

        If Val(Row("LIFE").ToString) = 0 Then
            MsgBox("กรุณาระบุอายุของทรัพย์สิน [Life]")
            retBool = False
        End If

        If Row("BUY_DATE").ToString = "" Then
            MsgBox("กรุณาระบุวันที่ซื้อทรัพย์สิน [Buy Date]")
            retBool = False
        End If

        ' Focus is moved only on failure. When btnSave_Click validates several bad rows, the focus
        ' ends on the last of them.
        If Not retBool Then
            GridView1.FocusedRowHandle = GridView1.GetRowHandle(TableIndex)
        End If

        Return retBool

    End Function

#End Region

#Region "Save Function"

    ''' <summary>
    ''' Writes every non-deleted row of assetTable through two stored procedures on one transaction.
    ''' The procedure calls for a row run in order: the asset row first, then its depreciation row.
    ''' Both commands are built once with their parameters, and only the values change inside the
    ''' loop.
    ''' </summary>
    Private Sub saveDataForSQL()

        Try
            sqlconn.Open()

            ' Begin Transaction
            Dim tran As SqlTransaction = sqlconn.BeginTransaction

            ' Create Commands
            Dim insertcmd As SqlCommand
            Dim depreInsertCmd As SqlCommand

            insertcmd = sqlconn.CreateCommand
            insertcmd.CommandText = "[AM06_SAVE_ITEM_DATA]"
            insertcmd.CommandType = CommandType.StoredProcedure
            insertcmd.Transaction = tran
            insertcmd.Parameters.AddWithValue("@P_ACTION", "A") ' Default Value for INSERT
            ' The asset-code parameter is only an input prefix. The code actually stored comes
            ' back through @O_ASSET_CODE, which allows up to 20 characters, while this input
            ' allows 12.
            insertcmd.Parameters.Add("@P_ASSET_CODE", SqlDbType.VarChar, 12)
            insertcmd.Parameters.Add("@P_ASSET_TYPE", SqlDbType.VarChar, 20)
            insertcmd.Parameters.Add("@P_ASSET_GROUP", SqlDbType.VarChar, 20)
            insertcmd.Parameters.Add("@P_ASSET_LOCATION", SqlDbType.VarChar, 20)
            insertcmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_AC_CODE", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_AC_CODE_ACC", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_PURCHASE_CODE", DBNull.Value)
            insertcmd.Parameters.Add("@P_MODEL_THA", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@P_MODEL_ENG", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@P_QTY", SqlDbType.Int)
            insertcmd.Parameters.Add("@P_BUY_PRICE", SqlDbType.Decimal)
            insertcmd.Parameters.Add("@P_CAL_PRICE", SqlDbType.Decimal)
            insertcmd.Parameters.Add("@P_BUY_DATE", SqlDbType.VarChar, 10)
            insertcmd.Parameters.Add("@P_LIFE", SqlDbType.Int)
            insertcmd.Parameters.Add("@P_EXPIRE_DATE", SqlDbType.VarChar, 10)
            insertcmd.Parameters.Add("@P_REFERENCE", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@P_REMARK", SqlDbType.VarChar, 255)
            insertcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image)
            ' The image value is set once to null outside the loop, so every inserted asset is
            ' saved without an image.
            insertcmd.Parameters("@P_IMAGE").Value = DBNull.Value
            insertcmd.Parameters.Add("@P_STATUS", SqlDbType.VarChar, 10)
            insertcmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_STATUS_DETAIL", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_INSTALL_DATE", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)
            insertcmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value)
            insertcmd.Parameters.Add("@P_PS_NO", SqlDbType.VarChar, 20)
            insertcmd.Parameters.Add("@P_PS_ITEM", SqlDbType.VarChar, 20)
            insertcmd.Parameters.AddWithValue("@P_USER_ID", "Admin")

            ' Get Auto Gen Asset Code for Insert Depre and Show Foreground
            insertcmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
            insertcmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output

            ' Depre Insert
            depreInsertCmd = sqlconn.CreateCommand
            depreInsertCmd.CommandText = "[AM01_SAVE_DEPRE_DATA]"
            depreInsertCmd.CommandType = CommandType.StoredProcedure
            depreInsertCmd.Transaction = tran
            depreInsertCmd.Parameters.AddWithValue("@P_ACTION", "A") ' Default Value for INSERT
            depreInsertCmd.Parameters.Add("@P_ASSET_CODE", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_DEPRE_TYPE", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_DEPRE_RATE", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_DEPRE_DATE", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_DEPRE_TOTAL", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_DIV_FLAG", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_SCRAP_VALUE", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.Add("@P_SCRAP_FLAG", SqlDbType.VarChar, 100)
            depreInsertCmd.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
            depreInsertCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")

            ' Rows are taken regardless of Added or Unchanged state, because BtnImport_Click calls
            ' AcceptChanges and leaves imported rows Unchanged. Only deleted rows are skipped,
            ' since reading their fields would throw.
            For Each assetRow As DataRow In assetTable.Rows
                If Not (assetRow.RowState = DataRowState.Deleted) Then

                    ' Only the group plus a hyphen is sent; for group "PC" the procedure receives
                    ' "PC-" and returns the full generated code.
                    insertcmd.Parameters("@P_ASSET_CODE").Value = assetRow("ASSET_GROUP").ToString & "-"
                    insertcmd.Parameters("@P_ASSET_TYPE").Value = assetRow("ASSET_TYPE")
                    insertcmd.Parameters("@P_ASSET_GROUP").Value = assetRow("ASSET_GROUP")
                    insertcmd.Parameters("@P_ASSET_LOCATION").Value = assetRow("ASSET_LOCATION")
                    insertcmd.Parameters("@P_MODEL_THA").Value = assetRow("MODEL_THA")
                    insertcmd.Parameters("@P_MODEL_ENG").Value = assetRow("MODEL_ENG")
                    insertcmd.Parameters("@P_QTY").Value = Val(assetRow("QTY").ToString)
                    insertcmd.Parameters("@P_BUY_PRICE").Value = Val(assetRow("BUY_PRICE").ToString)
                    insertcmd.Parameters("@P_CAL_PRICE").Value = Val(assetRow("CAL_PRICE").ToString)
                    ' Both dates go through the same conversion before being sent as 10-character
                    ' text. An empty EXPIRE_DATE is still passed to the conversion as an empty
                    ' string.
                    insertcmd.Parameters("@P_BUY_DATE").Value = DateFunction.ThDate2DBDate(assetRow("BUY_DATE").ToString)
                    insertcmd.Parameters("@P_LIFE").Value = assetRow("LIFE")
                    insertcmd.Parameters("@P_EXPIRE_DATE").Value = DateFunction.ThDate2DBDate(assetRow("EXPIRE_DATE").ToString)
                    insertcmd.Parameters("@P_REFERENCE").Value = assetRow("REFERENCE")
                    insertcmd.Parameters("@P_REMARK").Value = assetRow("REMARK")
                    ' Status is stored as the position of the row's status text in the ResStatus
                    ' item list, turned into text. If "Available" is the first item, "0" is saved;
                    ' text not in the list gives "-1".
                    insertcmd.Parameters("@P_STATUS").Value = ResStatus.Items.IndexOf(assetRow("STATUS")).ToString
                    insertcmd.Parameters("@P_PS_NO").Value = assetRow("PS_NO")
                    insertcmd.Parameters("@P_PS_ITEM").Value = assetRow("PS_ITEM")
                    insertcmd.ExecuteNonQuery()

                    ' Get Auto Gen Asset Code for Insert Depre
                    assetRow("ASSET_CODE") = insertcmd.Parameters("@O_ASSET_CODE").Value

                    ' Execute AM01 Depre Insert
                    depreInsertCmd.Parameters("@P_ASSET_CODE").Value = assetRow("ASSET_CODE")
                    ' The depreciation row reuses the asset code just written back into assetRow,
                    ' so it must come after the asset procedure's ExecuteNonQuery for the same
                    ' row.
                    depreInsertCmd.Parameters("@P_DEPRE_TYPE").Value = assetRow("DEPRE_TYPE")
                    depreInsertCmd.Parameters("@P_DEPRE_RATE").Value = assetRow("DEPRE_RATE")

                    ' Value from Calculate if F1 Situation
                    depreInsertCmd.Parameters("@P_DEPRE_DATE").Value = DBNull.Value
                    depreInsertCmd.Parameters("@P_DEPRE_TOTAL").Value = DBNull.Value

                    depreInsertCmd.Parameters("@P_SCRAP_VALUE").Value = assetRow("SCRAP_VALUE")
                    depreInsertCmd.Parameters("@P_SCRAP_FLAG").Value = assetRow("SCRAP_FLAG")

                    depreInsertCmd.Parameters("@P_DIV_FLAG").Value = assetRow("DIV_FLAG")
                    depreInsertCmd.ExecuteNonQuery()

                End If
            Next

            ' Commit is reached only when both procedure calls for every row have succeeded. Any
            ' exception skips it and the success message, and leaves Save enabled so the user can
            ' try again.
            tran.Commit()
            g.sendOK("บันทึกข้อมูลเรียบร้อย")
            btnSave.Enabled = False

        Catch ex As Exception
            ' The generated asset codes already written into assetRow stay in the table even when
            ' the transaction is not committed.
            MsgBox(ex.Message)

        Finally
            sqlconn.Close()

        End Try


    End Sub

#End Region

#Region "Form Event"

    ''' <summary>
    ''' Turns the main form's menu entry for this screen back on when the form closes.
    ''' </summary>
    Private Sub AM06_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Enable Menu
        main.mnuAM06.Enabled = True

    End Sub

    ''' <summary>
    ''' Order matters here: the connection string must be set before InitControl opens a connection,
    ''' and Clearcontrol resets the grids and the Save button before any lookup data arrives.
    ''' </summary>
    Private Sub AM06_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only the exact text "SQL Server" selects SqlClient; any other setting fills the MySQL
        ' connection.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = s.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = s.getSqlConnectionString
        End If

        ' Get Icon from Main Form
        Me.Icon = main.Icon

        ' Clear Control
        Clearcontrol()

        ' Init Control
        InitControl()

        ' Init TbxPS_NO Properties
        TbxPS_NO.InitControlCustom(sqlconn, "PS_NO", "", SearchQueryTemplatePCODE, CountItemTemplatePCODE, GetTopQryTemplatePCODE, GetUpQryTemplatePCODE, GetLastQryTemplatePCODE, GetDownQryTemplatePCODE, IsExistQryTemplatePCODE)
        ' The search box is handed the SQL Server connection and the query templates below, which
        ' it uses to look up and step through purchase numbers.
        TbxPS_NO.popupTextbox.BackColor = Color.PeachPuff

    End Sub

#End Region

#Region "Search PS NO"

    ''' <summary>
    ''' The templates below all read purchase headers and hold the token _@KEY inside quotes, where
    ''' the search box supplies the typed key. The search and count templates match by prefix; here
    ''' the newest numbers are listed first.
    ''' </summary>
    Private SearchQueryTemplatePCODE As String = " SELECT PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                                   " WHERE PS_NO LIKE '_@KEY' + '%' and ACTYPE = '0' " & _
                                                                   " ORDER BY PS_NO DESC "
    Private CountItemTemplatePCODE As String = " SELECT COUNT(*) ITEM_COUNT FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                              " WHERE PS_NO LIKE '_@KEY' + '%' and ACTYPE = '0' "
    ''' <summary>
    ''' Of all the templates, only this one has no ACTYPE = '0' filter, so it can return a header
    ''' that the other queries would not find.
    ''' </summary>
    Private GetTopQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                            " ORDER BY PS_NO ASC "
    ''' <summary>
    ''' The up and down templates return the nearest number greater or smaller than the key. Their
    ''' sort order picks the closest one: ascending for up, descending for down.
    ''' </summary>
    Private GetUpQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                            " WHERE PS_NO  > '_@KEY' and ACTYPE = '0'" & _
                                                            " ORDER BY PS_NO ASC "
    Private GetLastQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE" & _
                                                             " where ACTYPE = '0' " & _
                                                             " ORDER BY PS_NO DESC "
    Private GetDownQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                              " WHERE PS_NO  < '_@KEY' and ACTYPE = '0'" & _
                                                              " ORDER BY PS_NO DESC "
    Private IsExistQryTemplatePCODE As String = " SELECT TOP 1 PS_NO FROM LORROZA_PURCHASE.dbo.PS_PURCHASE " & _
                                                             " WHERE PS_NO = '_@KEY' and ACTYPE = '0' "


#End Region

#Region "textboxSearchPCODE Event"

    ''' <summary>
    ''' Replaces the asset grid and the purchase lines whenever the search key changes. Clearcontrol
    ''' runs first, so any unsaved imported assets are discarded even when the new key is blank.
    ''' </summary>
    Private Sub TbxPS_NO_KeyChange(ByVal key As String) Handles TbxPS_NO.KeyChange

        ' Clear Control
        Clearcontrol()

        If Me.TbxPS_NO.Text.Trim <> "" Then

            Try
                Dim tempDA As New SqlDataAdapter
                tempDA.SelectCommand = sqlconn.CreateCommand
                ' Joins header, line and product tables for one purchase number with ACTYPE '0'.
                ' Style 103 formats the invoice date as dd/mm/yyyy text for BUY_DATE, and ISNULL
                ' turns missing quantity or price into 0.
                tempDA.SelectCommand.CommandText = " SELECT P.PS_NO, CONVERT(VARCHAR(10), P.INV_DATE, 103) BUY_DATE " & _
                                                    " 		, PO.ITEM, PC.PNAME MODEL_THA, PC.PNAME_ENG MODEL_ENG, ISNULL(PO.PQTY,0) QTY, ISNULL(PO.PPRC,0) BUY_PRICE " & _
                                                    " FROM LORROZA_PURCHASE.dbo.PS_PURCHASE P, LORROZA_PURCHASE.dbo.PS_PURCHASE_ITEM PO, LORROZA_PURCHASE.dbo.PS_PRODUCT_CODE PC " & _
                                                    " WHERE P.PS_NO = PO.PS_NO " & _
                                                    "   and P.ACTYPE = '0' " & _
                                                    "   and PO.PCODE = PC.PCODE " & _
                                                    "   and P.PS_NO = @PS_NO "
                tempDA.SelectCommand.Parameters.AddWithValue("@PS_NO", Me.TbxPS_NO.Text.Trim)

                ' Fill opens and closes the closed connection by itself, so no explicit Open is
                ' needed. Clearing first stops rows from a previous number from staying beside the
                ' new ones.
                DT_PURCHASE.Clear()
                tempDA.Fill(DT_PURCHASE)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Runs the same lookup as the KeyChange handler when focus leaves the box. It clears
    ''' assetTable again, so leaving the box after importing discards the imported rows.
    ''' </summary>
    Private Sub TbxPS_NO_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbxPS_NO.Leave

        ' Clear Control
        Clearcontrol()

        If Me.TbxPS_NO.Text.Trim <> "" Then

            Try
                Dim tempDA As New SqlDataAdapter
                tempDA.SelectCommand = sqlconn.CreateCommand
                tempDA.SelectCommand.CommandText = " SELECT P.PS_NO, CONVERT(VARCHAR(10), P.INV_DATE, 103) BUY_DATE " & _
                                                    " 		, PO.ITEM, PC.PNAME MODEL_THA, PC.PNAME_ENG MODEL_ENG, ISNULL(PO.PQTY,0) QTY, ISNULL(PO.PPRC,0) BUY_PRICE " & _
                                                    " FROM LORROZA_PURCHASE.dbo.PS_PURCHASE P, LORROZA_PURCHASE.dbo.PS_PURCHASE_ITEM PO, LORROZA_PURCHASE.dbo.PS_PRODUCT_CODE PC " & _
                                                    " WHERE P.PS_NO = PO.PS_NO " & _
                                                    "   and P.ACTYPE = '0' " & _
                                                    "   and PO.PCODE = PC.PCODE " & _
                                                    "   and P.PS_NO = @PS_NO "
                tempDA.SelectCommand.Parameters.AddWithValue("@PS_NO", Me.TbxPS_NO.Text.Trim)

                DT_PURCHASE.Clear()
                tempDA.Fill(DT_PURCHASE)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If

    End Sub

#End Region

#Region "Button Event"

    ''' <summary>
    ''' Appends one asset row for each line selected in GridView2. Selecting the same purchase line
    ''' twice, or importing twice, produces duplicate asset rows.
    ''' </summary>
    Private Sub BtnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnImport.Click

        If (GridView2.SelectedRowsCount() = 0) Then
            MsgBox("กรุณาเลือก ทรัพย์สินที่ต้องการนำเข้าในตารางด้านบนก่อน")
            GridControl2.Focus()
            Exit Sub
        End If

        For i As Integer = 0 To GridView2.SelectedRowsCount() - 1

            Dim newGridRow As DataRow = assetTable.NewRow
            ' GetSelectedRows gives grid row handles. GetDataSourceRowIndex maps each handle back
            ' to its DT_PURCHASE position, which can differ once the grid is sorted or filtered.
            Dim selectedRowInd As Integer = GridView2.GetSelectedRows()(i)
            Dim selectedRow As DataRow = DT_PURCHASE.Rows(GridView2.GetDataSourceRowIndex(selectedRowInd))

            newGridRow("MODEL_THA") = selectedRow("MODEL_THA")
            newGridRow("MODEL_ENG") = selectedRow("MODEL_ENG")
            ' Each asset starts with quantity 1 whatever the purchased quantity was. The
            ' calculation price copies the buy price, and life, scrap value, depreciation type and
            ' the SCRAP_FLAG and DIV_FLAG codes get fixed starting values for the user to edit.
            newGridRow("QTY") = 1
            newGridRow("BUY_DATE") = selectedRow("BUY_DATE")
            newGridRow("BUY_PRICE") = selectedRow("BUY_PRICE")
            newGridRow("CAL_PRICE") = selectedRow("BUY_PRICE")
            newGridRow("SCRAP_VALUE") = 1
            newGridRow("LIFE") = 1
            ' With LIFE set to 1, the expiry date falls one day short of a year after the purchase
            ' date.
            newGridRow("EXPIRE_DATE") = CalExpireDate(selectedRow("BUY_DATE").ToString, newGridRow("LIFE"))
            newGridRow("STATUS") = "Available"
            newGridRow("DEPRE_TYPE") = "SL"
            newGridRow("DEPRE_RATE") = d.getDepreRate("SL", CInt(Val(newGridRow("LIFE").ToString)))
            newGridRow("SCRAP_FLAG") = "EX"
            newGridRow("DIV_FLAG") = "D"
            newGridRow("PS_NO") = selectedRow("PS_NO")
            newGridRow("PS_ITEM") = selectedRow("ITEM")

            assetTable.Rows.Add(newGridRow)

        Next

        ' AcceptChanges marks the new rows Unchanged. The save loop does not depend on row state,
        ' so this does not stop them from being saved.
        assetTable.AcceptChanges()

        btnSave.Enabled = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Clearcontrol()
    End Sub

    ''' <summary>
    ''' Validates every non-deleted row before anything is written, so all problems are reported in
    ''' one pass. Saving happens only when no row fails, and it always goes through the SQL Server
    ''' path.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim isValid As Boolean = True

        ' Validate Row
        For TableIndex As Integer = 0 To (assetTable.Rows.Count - 1)
            ' AndAlso keeps deleted rows out of ValidateRow, since reading their fields would
            ' throw.
            If assetTable.Rows(TableIndex).RowState <> DataRowState.Deleted AndAlso Not ValidateRow(assetTable.Rows(TableIndex), TableIndex) Then
                isValid = False
            End If
        Next

        If isValid Then
            saveDataForSQL()
        End If

    End Sub

#End Region

#Region "Change Value"

    ''' <summary>
    ''' Works out the last day of an asset's life from its purchase date text and life in years, and
    ''' returns it as dd/MM/yyyy text. Day-first parsing of the result relies on the en-US culture.
    ''' </summary>
    Private Function CalExpireDate(ByVal BuyDate As String, ByVal Life As Integer) As String

        ' The purchase date is converted before parsing. A text that cannot be read as a date
        ' makes Date.Parse throw, and the caller receives the exception.
        Dim tempDate As Date = Date.Parse(DateFunction.ThDate2DBDate(BuyDate), New System.Globalization.CultureInfo("en-US"))
        ' The day is subtracted before the years are added, so a purchase on the first of a month
        ' with a life of 3 gives the last day of the previous month three years on. From 29
        ' February, adding years into a non-leap year lands on 28 February.
        tempDate = tempDate.AddDays(-1)
        tempDate = tempDate.AddYears(Life)
        Return tempDate.ToString("dd/MM/yyyy", New System.Globalization.CultureInfo("en-US"))

    End Function

    ''' <summary>
    ''' Keeps EXPIRE_DATE and DEPRE_RATE in step while BUY_DATE, LIFE or DEPRE_TYPE is being edited.
    ''' The row still holds the old value of the edited cell, so the new value is taken from e.Value
    ''' and the other two fields from the row.
    ''' </summary>
    Private Sub GridView1_CellValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView1.CellValueChanging

        ' Life is read through Val, so a blank or non-numeric life becomes 0. That value counts as
        ' missing in the checks below.
        Dim BuyDate As String = GridView1.GetRowCellValue(e.RowHandle, "BUY_DATE").ToString
        Dim Life As Integer = CInt(Val(GridView1.GetRowCellValue(e.RowHandle, "LIFE").ToString))
        Dim DepreType As String = GridView1.GetRowCellValue(e.RowHandle, "DEPRE_TYPE").ToString

        If e.Column Is GridView1.Columns("BUY_DATE") Then
            If (e.Value.ToString <> "") And (Life <> 0) Then
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", CalExpireDate(e.Value, Life))
                ' Decimal.Round rounds half to even, so a rate of 2.345 is stored as 2.34 and
                ' 33.3333 as 33.33.
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(d.getDepreRate(DepreType, Life), 2))
            Else
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", DBNull.Value)
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", DBNull.Value)
            End If
        End If

        If e.Column Is GridView1.Columns("LIFE") Then
            ' When the new life is 0 or no purchase date is set, both derived fields are cleared
            ' to null rather than left stale.
            If e.Value <> 0 And (BuyDate <> "") Then
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", CalExpireDate(BuyDate, e.Value))
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(d.getDepreRate(DepreType, e.Value), 2))
            Else
                GridView1.SetRowCellValue(e.RowHandle, "EXPIRE_DATE", DBNull.Value)
                GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", DBNull.Value)
            End If
        End If

        If e.Column Is GridView1.Columns("DEPRE_TYPE") Then
            ' A change of depreciation type recomputes only the rate, using the row's current life
            ' even when that life is 0. The expiry date stays as it was.
            GridView1.SetRowCellValue(e.RowHandle, "DEPRE_RATE", Decimal.Round(d.getDepreRate(e.Value.ToString, Life), 2))
        End If

    End Sub

#End Region

End Class
