' Lets the user filter asset items by type, group, location and either a code range, a single code
' or a purchase-date range, shows the matching rows in a grid, and prints labels for the selected
' rows. The same logic runs against SQL Server or MySQL, depending on My.Settings.selectedServer.
' Load sets the connection string, then clearForm loads the three lookup tables and resets every
' filter control. btnView fills DataTable1 from the chosen query, and BtnPrint copies the grid's
' selected rows of DataTable1 into a new table for one of three label reports.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Public Class AM04

    ''' <summary>
    ''' g provides the shared helpers for filling tables and lookups, converting dates and showing
    ''' errors. d only supplies the connection string here.
    ''' </summary>
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' Only one of these two connections gets a connection string, the one matching selectedServer.
    ''' Every later branch checks the same setting, so the other connection is never used.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
    ''' <summary>
    ''' TYPE_ID is selected with the groups so the group lookup can later be filtered in memory by
    ''' the chosen type, without another query.
    ''' </summary>
    Dim groupSQL As String = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
    Dim locationSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"

    ''' <summary>
    ''' Turns the main form's menu entry for this screen back on once the form closes.
    ''' </summary>
    Private Sub AM04_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAM04.Enabled = True
    End Sub

    ''' <summary>
    ''' Reloads the lookup data, then resets the filters to their starting state. Setting the
    ''' lookups to "All" can raise lkupType_EditValueChanged, which refills the group list.
    ''' </summary>
    Private Sub clearForm()
        initialData()
        tbxAssetCodeFrom.Text = ""
        tbxAssetCodeTo.Text = ""
        tbxBuyDateFrom.Text = ""
        tbxBuyDateTo.Text = ""
        ' Going to -1 first makes the switch to 0 a real change even when 0 was already selected.
        ' SelectedIndexChanged then always fires and hides the code and date inputs.
        cmbOption.SelectedIndex = -1
        cmbOption.SelectedIndex = 0
        lkupType.EditValue = "All"
        lkupGroup.EditValue = "All"
        lkupLocation.EditValue = "All"
    End Sub

    ''' <summary>
    ''' Both server types take the same value from d.getSqlConnectionString. The connection string
    ''' must be set before clearForm, because initialData opens the connection.
    ''' </summary>
    Private Sub AM04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Icon = main.Icon
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If
        clearForm()
    End Sub

    ''' <summary>
    ''' Opens the active connection, fills typeTable, groupTable and locationTable, binds each
    ''' lookup to its table, and closes the connection. The two branches differ only in the
    ''' connection and fill helper used.
    ''' </summary>
    Private Sub initialData()
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            g.fillDataTableForSQL(sqlconn, groupSQL, groupTable)
            g.fillDataTableForSQL(sqlconn, locationSQL, locationTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            g.fillLookupFromDT(locationTable, lkupLocation, "", "", "LOCATION_ID", "LOCATION_NAME_ENG", "LOCATION_ID", "LOCATION_ID")
            ' The group lookup starts with the filter "TYPE_ID = NULL". It is filtered again by
            ' type whenever the type lookup changes.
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
    ''' Keeps the group list in line with the chosen type. "All" removes the filter. Any other value
    ''' is placed into a row filter, for example Text "3" gives "TYPE_ID = 3", so the lookup's Text
    ''' must hold a type ID the filter can compare.
    ''' </summary>
    Private Sub lkupType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lkupType.EditValueChanged
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            If lkupType.Text = "All" Then
                g.fillLookupFromDT(groupTable, lkupGroup, "", "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            Else
                g.fillLookupFromDT(groupTable, lkupGroup, "TYPE_ID = " & lkupType.Text, "GROUP_ID ASC", "GROUP_ID", "GROUP_NAME_ENG", "GROUP_ID", "GROUP_ID")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks that all three lookups have a value, builds the query for the option in cmbOption,
    ''' and fills DataTable1. "All" in a lookup is passed through as a parameter, and the query's
    ''' 'ALL' test then drops that filter.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If lkupType.Text = "" Or lkupType.EditValue = Nothing Then
            ' The message asks the user to pick an asset type, or All to show everything. The
            ' group and location checks below follow the same pattern.
            g.sendError("กรุณาเลือกประเภททรัพย์สิน หากต้องการแสดงทั้งหมดกรุณาเลือก All")
            Exit Sub
        End If
        If lkupGroup.Text = "" Or lkupGroup.EditValue = Nothing Then
            g.sendError("กรุณาเลือกกลุ่มทรัพย์สิน หากต้องการแสดงทั้งหมดกรุณาเลือก All")
            Exit Sub
        End If
        If lkupLocation.Text = "" Or lkupLocation.EditValue = Nothing Then
            g.sendError("กรุณาเลือกสถานที่เก็บทรัพย์สิน หากต้องการแสดงทั้งหมดกรุณาเลือก All")
            Exit Sub
        End If
        If My.Settings.selectedServer = "SQL Server" Then
            ' The connection is not opened here. The data adapter's Fill opens a closed connection
            ' and closes it again afterwards.
            Try
                Dim sda As New SqlDataAdapter

                sda.SelectCommand = sqlconn.CreateCommand
                Select Case cmbOption.SelectedIndex
                    Case 0
                        ' Option 0 filters only by type, group and location. Every option returns
                        ' BUY_DATE as dd/mm/yyyy text (style 103), adds a constant PCS column of
                        ' 1, and keeps only items whose STATUS is '0', '3', '4', '5' or '6'.
                        sda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((@P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = @P_ASSET_TYPE)) " & _
                                                        " AND ((@P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = @P_ASSET_GROUP))  " & _
                                                        " AND ((@P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = @P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                    Case 1
                        ' Option 1 is an inclusive code range, and an empty bound leaves that side
                        ' open. For example, From "A010" with an empty To returns every code at or
                        ' after "A010". The comparison is on the code as stored, not as a number.
                        sda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((@P_ASSET_CODE_FROM = '') OR (I.ASSET_CODE >= @P_ASSET_CODE_FROM)) " & _
                                                        " AND ((@P_ASSET_CODE_TO = '') OR (I.ASSET_CODE <= @P_ASSET_CODE_TO)) " & _
                                                        " AND ((@P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = @P_ASSET_TYPE)) " & _
                                                        " AND ((@P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = @P_ASSET_GROUP))  " & _
                                                        " AND ((@P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = @P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE_FROM", tbxAssetCodeFrom.Text)
                        sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE_TO", tbxAssetCodeTo.Text)
                    Case 2
                        ' Option 2 matches one exact code taken from the From box only. An empty
                        ' box returns all codes.
                        sda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((@P_ASSET_CODE_FROM = '') OR (I.ASSET_CODE = @P_ASSET_CODE_FROM)) " & _
                                                        " AND ((@P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = @P_ASSET_TYPE)) " & _
                                                        " AND ((@P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = @P_ASSET_GROUP))  " & _
                                                        " AND ((@P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = @P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE_FROM", tbxAssetCodeFrom.Text)
                    Case 3
                        ' Option 3 filters by purchase date, and an empty box leaves that side of
                        ' the range open.
                        sda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,CONVERT(VARCHAR(10), I.BUY_DATE, 103) BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((@P_BUY_DATE_FROM = '') OR (I.BUY_DATE >= @P_BUY_DATE_FROM)) " & _
                                                        " AND ((@P_BUY_DATE_TO = '') OR (I.BUY_DATE <= @P_BUY_DATE_TO)) " & _
                                                        " AND ((@P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = @P_ASSET_TYPE)) " & _
                                                        " AND ((@P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = @P_ASSET_GROUP))  " & _
                                                        " AND ((@P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = @P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        ' IIf evaluates both of its branches, so g.dateConvert is called even when
                        ' the box is empty. The converted value is used only for non-empty text;
                        ' otherwise the empty string is passed, which matches the query's '' test.
                        sda.SelectCommand.Parameters.AddWithValue("@P_BUY_DATE_FROM", IIf(tbxBuyDateFrom.Text <> "", g.dateConvert(tbxBuyDateFrom.Text), tbxBuyDateFrom.Text))
                        sda.SelectCommand.Parameters.AddWithValue("@P_BUY_DATE_TO", IIf(tbxBuyDateTo.Text <> "", g.dateConvert(tbxBuyDateTo.Text), tbxBuyDateTo.Text))
                End Select
                ' These three parameters are added after the Select Case because every option's
                ' query uses them.
                sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_TYPE", lkupType.EditValue)
                sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_GROUP", lkupGroup.EditValue)
                sda.SelectCommand.Parameters.AddWithValue("@P_ASSET_LOCATION", lkupLocation.EditValue)
                ' Clearing first makes the new results replace the old rows instead of being added
                ' to them. If Fill then fails, the table stays empty and the error is shown.
                DataTable1.Clear()
                sda.Fill(DataTable1)
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
        Else
            ' The MySQL branch repeats the SQL Server one. The differences are DATE_FORMAT for the
            ' dd/mm/yyyy text and ?-prefixed parameter names.
            Try
                Dim mysda As New MySqlDataAdapter

                mysda.SelectCommand = mysqlconn.CreateCommand
                Select Case cmbOption.SelectedIndex
                    Case 0
                        mysda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((?P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = ?P_ASSET_TYPE)) " & _
                                                        " AND ((?P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = ?P_ASSET_GROUP))  " & _
                                                        " AND ((?P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = ?P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                    Case 1
                        mysda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((?P_ASSET_CODE_FROM = '') OR (I.ASSET_CODE >= ?P_ASSET_CODE_FROM)) " & _
                                                        " AND ((?P_ASSET_CODE_TO = '') OR (I.ASSET_CODE <= ?P_ASSET_CODE_TO)) " & _
                                                        " AND ((?P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = ?P_ASSET_TYPE)) " & _
                                                        " AND ((?P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = ?P_ASSET_GROUP))  " & _
                                                        " AND ((?P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = ?P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        mysda.SelectCommand.Parameters.AddWithValue("?P_ASSET_CODE_FROM", tbxAssetCodeFrom.Text)
                        mysda.SelectCommand.Parameters.AddWithValue("?P_ASSET_CODE_TO", tbxAssetCodeTo.Text)
                    Case 2
                        mysda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((?P_ASSET_CODE_FROM = '') OR (I.ASSET_CODE = ?P_ASSET_CODE_FROM)) " & _
                                                        " AND ((?P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = ?P_ASSET_TYPE)) " & _
                                                        " AND ((?P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = ?P_ASSET_GROUP))  " & _
                                                        " AND ((?P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = ?P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        mysda.SelectCommand.Parameters.AddWithValue("@P_ASSET_CODE_FROM", tbxAssetCodeFrom.Text)
                    Case 3
                        mysda.SelectCommand.CommandText = "SELECT I.ASSET_CODE " & _
                                                        " ,DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                                                        " ,L.LOCATION_NAME_ENG " & _
                                                        " ,I.AC_CODE, I.ASSET_LOCATION, I.MODEL_THA, T.TYPE_NAME_ENG, 1 PCS " & _
                                                        " FROM ASSET_ITEM I LEFT JOIN ASSET_LOCATION L ON I.ASSET_LOCATION = L.LOCATION_ID LEFT JOIN ASSET_TYPE T ON I.ASSET_TYPE = T.TYPE_ID " & _
                                                        " WHERE ((?P_BUY_DATE_FROM = '') OR (I.BUY_DATE >= ?P_BUY_DATE_FROM)) " & _
                                                        " AND ((?P_BUY_DATE_TO = '') OR (I.BUY_DATE <= ?P_BUY_DATE_TO)) " & _
                                                        " AND ((?P_ASSET_TYPE = 'ALL') OR (I.ASSET_TYPE = ?P_ASSET_TYPE)) " & _
                                                        " AND ((?P_ASSET_GROUP = 'ALL') OR (I.ASSET_GROUP = ?P_ASSET_GROUP))  " & _
                                                        " AND ((?P_ASSET_LOCATION = 'ALL') OR (I.ASSET_LOCATION = ?P_ASSET_LOCATION)) " & _
                                                        " AND I.STATUS IN ('0', '3', '4', '5', '6') ORDER BY I.ASSET_CODE ASC"
                        ' The same IIf rule applies as in the SQL Server branch: the date is
                        ' converted only when the box has text.
                        mysda.SelectCommand.Parameters.AddWithValue("?P_BUY_DATE_FROM", IIf(tbxBuyDateFrom.Text <> "", g.dateConvert(tbxBuyDateFrom.Text), tbxBuyDateFrom.Text))
                        mysda.SelectCommand.Parameters.AddWithValue("?P_BUY_DATE_TO", IIf(tbxBuyDateTo.Text <> "", g.dateConvert(tbxBuyDateTo.Text), tbxBuyDateTo.Text))
                End Select
                mysda.SelectCommand.Parameters.AddWithValue("?P_ASSET_TYPE", lkupType.EditValue)
                mysda.SelectCommand.Parameters.AddWithValue("?P_ASSET_GROUP", lkupGroup.EditValue)
                mysda.SelectCommand.Parameters.AddWithValue("?P_ASSET_LOCATION", lkupLocation.EditValue)
                DataTable1.Clear()
                mysda.Fill(DataTable1)
            Catch ex As Exception
                g.sendError(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows only the inputs the chosen option uses. 0 shows none, 1 shows both code boxes and the
    ''' dash, 2 shows only the From code box, and 3 shows both date boxes. Every case clears all
    ''' four boxes, so a value typed under one option is not carried into another.
    ''' </summary>
    Private Sub cmbOption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOption.SelectedIndexChanged
        Select Case cmbOption.SelectedIndex
            Case 0
                tbxAssetCodeFrom.Text = ""
                tbxAssetCodeTo.Text = ""
                lblDash.Visible = False
                tbxAssetCodeFrom.Visible = False
                tbxAssetCodeTo.Visible = False
                tbxBuyDateFrom.Text = ""
                tbxBuyDateTo.Text = ""
                lblDash2.Visible = False
                tbxBuyDateFrom.Visible = False
                tbxBuyDateTo.Visible = False
                lblAssetCode.Visible = False
                lblBuyDate.Visible = False
            Case 1
                tbxAssetCodeFrom.Text = ""
                tbxAssetCodeTo.Text = ""
                lblDash.Visible = True
                tbxAssetCodeFrom.Visible = True
                tbxAssetCodeTo.Visible = True
                tbxBuyDateFrom.Text = ""
                tbxBuyDateTo.Text = ""
                lblDash2.Visible = False
                tbxBuyDateFrom.Visible = False
                tbxBuyDateTo.Visible = False
                lblAssetCode.Visible = True
                lblBuyDate.Visible = False
            Case 2
                tbxAssetCodeFrom.Text = ""
                tbxAssetCodeTo.Text = ""
                lblDash.Visible = False
                tbxAssetCodeFrom.Visible = True
                tbxAssetCodeTo.Visible = False
                tbxBuyDateFrom.Text = ""
                tbxBuyDateTo.Text = ""
                lblDash2.Visible = False
                tbxBuyDateFrom.Visible = False
                tbxBuyDateTo.Visible = False
                lblAssetCode.Visible = True
                lblBuyDate.Visible = False
            Case 3
                tbxAssetCodeFrom.Text = ""
                tbxAssetCodeTo.Text = ""
                lblDash.Visible = False
                tbxAssetCodeFrom.Visible = False
                tbxAssetCodeTo.Visible = False
                tbxBuyDateFrom.Text = ""
                tbxBuyDateTo.Text = ""
                lblDash2.Visible = True
                tbxBuyDateFrom.Visible = True
                tbxBuyDateTo.Visible = True
                lblAssetCode.Visible = False
                lblBuyDate.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Whenever the label-size radio group gains focus, focus moves straight to the View button.
    ''' </summary>
    Private Sub RdoStickerSize_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdoStickerSize.Enter
        btnView.Focus()
    End Sub

    ''' <summary>
    ''' Builds a table of the selected grid rows for the label report chosen in RdoStickerSize.
    ''' Index 0 uses ASSET_LABEL, 1 uses ASSETLABEL3 and 2 uses AssetLabel2.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If BandedGridView1.SelectedRowsCount = 0 Then
            ' The message asks the user to select the assets to print in the grid first. Focus
            ' then returns to the grid so they can do so.
            MsgBox("กรุณาเลือก ทรัพย์สินที่ต้องการพิมพ์ในตารางก่อน")
            GridControl1.Focus()
            Exit Sub
        End If
        Try
            If RdoStickerSize.SelectedIndex = 0 Then
                Dim rpt As New ASSET_LABEL
                Dim dt As New DataTable
                ' The report table gets the same column names as DataTable1 except PCS. ImportRow
                ' copies values by column name, so PCS is left out of the copied rows.
                dt.Columns.Add("ASSET_CODE")
                dt.Columns.Add("BUY_DATE")
                dt.Columns.Add("LOCATION_NAME_ENG")
                dt.Columns.Add("AC_CODE")
                dt.Columns.Add("ASSET_LOCATION")
                dt.Columns.Add("MODEL_THA")
                dt.Columns.Add("TYPE_NAME_ENG")
                Dim dr As DataRow
                Dim numRow As Integer
                ' GetSelectedRows(i) gives a grid row handle, and GetDataSourceRowIndex turns it
                ' into the row's position in DataTable1. Without this, labels would come out wrong
                ' whenever the grid is sorted or grouped.
                For i As Integer = 0 To BandedGridView1.SelectedRowsCount - 1
                    dr = DataTable1.Rows(BandedGridView1.GetDataSourceRowIndex(BandedGridView1.GetSelectedRows(i)))
                    ' PCS sets how many copies of a row go to the report. The queries always
                    ' return 1, so each selected asset yields one label. For example, 3 selected
                    ' rows give 3 rows in dt.
                    numRow = dr("PCS")
                    For k As Integer = 1 To numRow
                        dt.ImportRow(dr)
                    Next
                Next
                ' The table is named before it is added, so the report's DataSet1 holds it under
                ' the name datatable1.
                dt.TableName = "datatable1"
                rpt.DataSet1.Tables.Add(dt)
                rpt.ShowPreview()
            ElseIf RdoStickerSize.SelectedIndex = 1 Then
                ' Same steps as the first branch, only with the ASSETLABEL3 report.
                Dim rpt As New ASSETLABEL3
                Dim dt As New DataTable
                dt.Columns.Add("ASSET_CODE")
                dt.Columns.Add("BUY_DATE")
                dt.Columns.Add("LOCATION_NAME_ENG")
                dt.Columns.Add("AC_CODE")
                dt.Columns.Add("ASSET_LOCATION")
                dt.Columns.Add("MODEL_THA")
                dt.Columns.Add("TYPE_NAME_ENG")
                Dim dr As DataRow
                Dim numRow As Integer
                For i As Integer = 0 To BandedGridView1.SelectedRowsCount - 1
                    dr = DataTable1.Rows(BandedGridView1.GetDataSourceRowIndex(BandedGridView1.GetSelectedRows(i)))
                    numRow = dr("PCS")
                    For k As Integer = 1 To numRow
                        dt.ImportRow(dr)
                    Next
                Next
                dt.TableName = "datatable1"
                rpt.DataSet1.Tables.Add(dt)
                rpt.ShowPreview()
            ElseIf RdoStickerSize.SelectedIndex = 2 Then
                ' Same steps again, with the AssetLabel2 report. If RdoStickerSize has no value
                ' from 0 to 2, no branch runs and nothing is shown.
                Dim rpt As New AssetLabel2
                Dim dt As New DataTable
                dt.Columns.Add("ASSET_CODE")
                dt.Columns.Add("BUY_DATE")
                dt.Columns.Add("LOCATION_NAME_ENG")
                dt.Columns.Add("AC_CODE")
                dt.Columns.Add("ASSET_LOCATION")
                dt.Columns.Add("MODEL_THA")
                dt.Columns.Add("TYPE_NAME_ENG")
                Dim dr As DataRow
                Dim numRow As Integer
                For i As Integer = 0 To BandedGridView1.SelectedRowsCount - 1
                    dr = DataTable1.Rows(BandedGridView1.GetDataSourceRowIndex(BandedGridView1.GetSelectedRows(i)))
                    numRow = dr("PCS")
                    For k As Integer = 1 To numRow
                        dt.ImportRow(dr)
                    Next
                Next
                dt.TableName = "datatable1"
                rpt.DataSet1.Tables.Add(dt)
                rpt.ShowPreview()
            End If
        Catch ex As Exception
            ' Any error from building the table or opening the preview is shown in a message box
            ' instead of the g.sendError call that btnView uses.
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
