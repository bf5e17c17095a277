''' <summary>
''' Windows form that runs a Crystal asset-loss report against SQL Server. On load it fills the
''' asset-type and location lookups from the database, and each list starts with a blank-ID row. The
''' view button checks the stock date and rebuilds the shared parameter collection pfs through
''' ClearReport and AddParameterWithValue. ViewReport then points every report table at the
''' configured server and database and hands the report and parameters to the viewer. ActiveReport
''' is created in Load and is closed and disposed when the form closes.
''' </summary>
Public Class AST06
    Dim d As New dbClass
    Private ActiveReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    Private pfs As New CrystalDecisions.Shared.ParameterFields
    ''' <summary>
    ''' Applies one connection to every table of the report, and ViewReport calls it before
    ''' VerifyDatabase so the check runs against that server and database.
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As CrystalDecisions.Shared.ConnectionInfo, _
                                    ByVal myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = _
              myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = _
                 myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            ' for SQL Server Stored Procedure located in different db 
            If myTable.Name.IndexOf("proc", System.StringComparison.OrdinalIgnoreCase) > -1 _
               AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", System.StringComparison.OrdinalIgnoreCase) Then
                ' Tables whose name contains "proc" in any case get the database prefixed once; with
                ' DatabaseName "ASSETDB", Location "sp_loss" becomes "ASSETDB.dbo.sp_loss".
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If
            ' After ApplyLogOnInfo, the server and database names are also written onto the
            ' table's own logon info.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next myTable
    End Sub
    ''' <summary>
    ''' Built fresh on each view from My.Settings, so a changed setting takes effect on the next
    ''' view.
    ''' </summary>
    Private Function PrepareReportConnection() As CrystalDecisions.Shared.ConnectionInfo
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        myConnectionInfo.AllowCustomConnection = True
        myConnectionInfo.ServerName = My.Settings.sqlServer
        myConnectionInfo.DatabaseName = My.Settings.sqlDB
        myConnectionInfo.UserID = My.Settings.sqlUser
        myConnectionInfo.Password = "<REPORT_DB_PASSWORD>"
        myConnectionInfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
        Return myConnectionInfo
    End Function
    ''' <summary>
    ''' Appends one parameter with a single discrete value and never replaces one, so callers run
    ''' ClearReport first or the same name is added twice.
    ''' </summary>
    Public Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        Dim pf As New CrystalDecisions.Shared.ParameterField
        Dim dpv As New CrystalDecisions.Shared.ParameterDiscreteValue
        pf.ParameterFieldName = ParamName
        dpv.Value = Value
        pf.CurrentValues.Add(dpv)
        pfs.Add(pf)
    End Sub
    ''' <summary>
    ''' Replaces the collection rather than emptying it, so the set the viewer got on the previous
    ''' view is left as it was.
    ''' </summary>
    Private Sub ClearReport()
        pfs = New CrystalDecisions.Shared.ParameterFields
    End Sub
    ''' <summary>
    ''' Needs ActiveReport, which Load creates. Parameters are assigned before ReportSource so they
    ''' are present when the viewer receives the report.
    ''' </summary>
    Public Sub ViewReport()
        SetDBLogonForReport(PrepareReportConnection(), ActiveReport)
        ActiveReport.VerifyDatabase()
        Me.CrystalReportViewer1.ParameterFieldInfo = pfs
        Me.CrystalReportViewer1.ReportSource = ActiveReport
    End Sub
    ''' <summary>
    ''' Re-enables the menu item on main and releases the report created in Load.
    ''' </summary>
    Private Sub AST06_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAST06.Enabled = True
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub
    Private Sub AST06_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString
        Me.Text = "AST06  ASSET LIST-LOSS REPORT"
        ActiveReport = New AST06_Report
        Dim sda As SqlClient.SqlDataAdapter
        Dim dt As DataTable
        Dim nrow As DataRow
        Try
            sda = New SqlClient.SqlDataAdapter
            sda.SelectCommand = sqlconn.CreateCommand
            sda.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"
            dt = New DataTable
            sda.Fill(dt)
            nrow = dt.NewRow
            nrow.Item("ASSET_TYPE") = ""
            nrow.Item("TYPE_NAME_THA") = "ทั้งหมด"
            ' Inserted at index 0 so the blank-ID row heads the list, and each lookup both shows
            ' and returns the ID column.
            dt.Rows.InsertAt(nrow, 0)
            lkupType.Properties.DataSource = dt
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Try
            sda = New SqlClient.SqlDataAdapter
            sda.SelectCommand = sqlconn.CreateCommand
            sda.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"
            dt = New DataTable
            sda.Fill(dt)

            nrow = dt.NewRow
            nrow.Item("LOCATION_ID") = ""
            nrow.Item("LOCATION_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(nrow, 0)
            lkupLocation.Properties.DataSource = dt
            lkupLocation.Properties.Columns(0).FieldName = "LOCATION_ID"
            lkupLocation.Properties.Columns(1).FieldName = "LOCATION_NAME_THA"
            lkupLocation.Properties.DisplayMember = "LOCATION_ID"
            lkupLocation.Properties.ValueMember = "LOCATION_ID"

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        ' OrElse keeps blank text away from ThDate2DBDate, and otherwise the converted text must
        ' parse as a date.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If

        ClearReport()
        ' A blank selection becomes "0". Choosing the leading row of either lookup sends "0" for
        ' @ASSET_TYPE or @DEP_CODE, while choosing a type such as "03" sends "03" unchanged.
        AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
        AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
        AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
        ' The depreciation year comes from the same converted date, so a date in 2023 gives
        ' @P_DEPRE_YEAR = 2023.
        AddParameterWithValue("@P_DEPRE_YEAR", Year(CDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))))
        ViewReport()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        lkupLocation.Text = ""
        TbxStockDate.Text = ""
        ' With the parameters dropped, the next view press rebuilds all four from the controls.
        ClearReport()
    End Sub
End Class
