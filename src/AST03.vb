' Builds an asset gain Crystal report from a stock date and optional asset type and location
' filters. On load, two lookups are filled from ASSET_TYPE and asset_location, each with an extra
' first row whose key is empty. Clicking view checks the date, rebuilds the shared parameter
' collection pfs through ClearReport and AddParameterWithValue, then ViewReport points each report
' table at the configured SQL Server and hands the parameters and report to the viewer. Closing
' the form re-enables the main menu item and releases the report.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class AST03
    Dim d As New dbClass
    Private ActiveReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Gives every table in the report the same connection. Tables whose name contains "proc" in
    ''' any case get the database and dbo schema put in front of their location, so with database
    ''' ASSETDB a location sp_gain becomes ASSETDB.dbo.sp_gain. A location that already starts with
    ''' that prefix is left alone, so running this again does not add it twice.
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        Dim myTables As Tables = myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", StringComparison.OrdinalIgnoreCase) Then _
            myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location

            ' Server and database are also written straight onto the table's LogOnInfo after
            ' ApplyLogOnInfo.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub
    ''' <summary>
    ''' Builds a new SQL-type connection from the application settings on each call, so changed
    ''' settings take effect on the next view.
    ''' </summary>
    Private Function PrepareReportConnection() As ConnectionInfo
        Dim myConnectionInfo As New ConnectionInfo()
        myConnectionInfo.AllowCustomConnection = True
        myConnectionInfo.ServerName = My.Settings.sqlServer
        myConnectionInfo.DatabaseName = My.Settings.sqlDB
        myConnectionInfo.UserID = My.Settings.sqlUser
        myConnectionInfo.Password = "<DB_PASSWORD>"
        myConnectionInfo.Type = ConnectionInfoType.SQL
        Return myConnectionInfo
    End Function

#Region "Prepare Crystal Report"
    ''' <summary>
    ''' Appends one parameter with a single discrete value to pfs. Nothing is removed here, so a new
    ''' run must call ClearReport first or the earlier values stay in the collection.
    ''' </summary>
    Public Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        Dim pf As New ParameterField()
        Dim dv As New ParameterDiscreteValue()
        pf.ParameterFieldName = ParamName
        dv.Value = Value
        pf.CurrentValues.Add(dv)
        pfs.Add(pf)
    End Sub
    ''' <summary>
    ''' Shared by AddParameterWithValue, ClearReport and ViewReport; it holds only what was added
    ''' since the last ClearReport.
    ''' </summary>
    Dim pfs As New ParameterFields
    Private Sub ClearReport()
        pfs = New ParameterFields()
    End Sub
    ''' <summary>
    ''' Logon is applied before VerifyDatabase so the check runs against the configured server, not
    ''' the one stored in the report.
    ''' </summary>
    Public Sub ViewReport()
        SetDBLogonForReport(PrepareReportConnection(), ActiveReport)
        ActiveReport.VerifyDatabase()
        CrystalReportViewer1.ParameterFieldInfo = pfs
        CrystalReportViewer1.ReportSource = ActiveReport
    End Sub
#End Region

    Private Sub AST03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAST03.Enabled = True
        ' ActiveReport is created in Load, so it is closed and disposed only if it exists.
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub

    Private Sub AST03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString()
        Me.Text = "AST03  ASSET GAIN REPORT"
        ActiveReport = New AST03_Report

        Try
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand
            ' TYPE_ID is aliased to ASSET_TYPE so the column names match the field names set on
            ' the lookup below.
            da.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"
            Dim dt As New DataTable
            da.Fill(dt)
            ' The extra row has an empty key and is put at index 0 so it is listed first;
            ' BtnViewReport_Click turns that empty key into "0".
            Dim dr As DataRow = dt.NewRow()
            dr("ASSET_TYPE") = ""
            dr("TYPE_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(dr, 0)
            Me.lkupType.Properties.DataSource = dt
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"

            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"
        Catch ex As Exception
            ' A failure here only shows the message; loading still goes on to the location lookup.
            MsgBox(ex.Message)
        End Try


        ' Same pattern as the type lookup, with the location key as both display and value.
        Try
            Dim da As New SqlClient.SqlDataAdapter
            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"
            Dim dt As New DataTable
            da.Fill(dt)
            Dim dr As DataRow = dt.NewRow()
            dr("LOCATION_ID") = ""
            dr("LOCATION_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(dr, 0)
            Me.lkupLocation.Properties.DataSource = dt
            lkupLocation.Properties.Columns(0).FieldName = "LOCATION_ID"
            lkupLocation.Properties.Columns(1).FieldName = "LOCATION_NAME_THA"

            lkupLocation.Properties.DisplayMember = "LOCATION_ID"
            lkupLocation.Properties.ValueMember = "LOCATION_ID"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        ' An empty date, or one that does not exist such as 31/04, is refused here. The RegEx mask
        ' on TbxStockDate restricts typing to a dd/mm/yyyy shape.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ClearReport()
        ' An empty type or location selection is sent as "0". For example, with type A01 picked
        ' and the first location row left selected, the report gets A01 and "0".
        AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
        AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
        ' The stock date is passed as the value ThDate2DBDate returns, which the check above has
        ' already accepted as a date.
        AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
        ' @P_DEPRE_YEAR is the calendar year of the converted stock date.
        AddParameterWithValue("@P_DEPRE_YEAR", Year(CDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))))
        ViewReport()
    End Sub

    ''' <summary>
    ''' Resets the date, the location text and the parameters; the report already in the viewer is
    ''' not touched.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        lkupLocation.Text = ""
        TbxStockDate.Text = ""
        ClearReport()
    End Sub

End Class
