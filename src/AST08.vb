' Shows a Crystal Report of assets, filtered by an asset type, a location and a stock date that
' the user picks. On load, two lookups are filled from SQL tables, and each gets an extra first
' row with an empty key. Clicking view checks the date, empties the parameter collection and adds
' four parameters. ViewReport then points every report table at the configured server and hands
' the report to the viewer. The report instance is created on load and closed and disposed when
' the form closes, which also re-enables the menu entry.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraEditors
Public Class AST08
    Dim d As New dbClass
    ''' <summary>
    ''' Created in the Load handler and used by ViewReport, so a view requires Load to have run
    ''' first.
    ''' </summary>
    Dim ActiveReport As CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Parameters collect here until the next view; ClearReport replaces the collection so a
    ''' repeated click does not stack duplicate names.
    ''' </summary>
    Dim pfs As New CrystalDecisions.Shared.ParameterFields

    ''' <summary>
    ''' Applies one connection to every table in the report, so the report runs against the
    ''' configured server rather than the one saved in the report file.
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            ' Tables whose name contains "proc" get a database-and-schema prefix; for a location X
            ' in database D this gives D.dbo.X. The StartsWith check stops the prefix from being
            ' added twice when the report is viewed again.
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName + ".dbo.", StringComparison.OrdinalIgnoreCase) Then
                myTable.Location = myConnectionInfo.DatabaseName + ".dbo." + myTable.Location
            End If
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    Private Function PrepareReportConnection() As ConnectionInfo
        Dim myConnectionInfo As New ConnectionInfo
        ' Allowing a custom connection lets these runtime values override the logon saved in the
        ' report.
        myConnectionInfo.AllowCustomConnection = True
        myConnectionInfo.ServerName = My.Settings.sqlServer
        myConnectionInfo.DatabaseName = My.Settings.sqlDB
        myConnectionInfo.UserID = My.Settings.sqlUser
        myConnectionInfo.Password = "<db-password>"
        myConnectionInfo.Type = ConnectionInfoType.SQL
        Return myConnectionInfo
    End Function

    ''' <summary>
    ''' Wraps the value as a single discrete value under the given name and appends it to pfs.
    ''' </summary>
    Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        Dim pf As New ParameterField
        Dim dv As New ParameterDiscreteValue
        pf.ParameterFieldName = ParamName
        dv.Value = Value
        pf.CurrentValues.Add(dv)
        pfs.Add(pf)
    End Sub

    Private Sub ClearReport()
        pfs = New CrystalDecisions.Shared.ParameterFields
    End Sub

    Sub ViewReport()
        ' Logon has to be applied before VerifyDatabase, and parameters are bound before
        ' ReportSource so the viewer has values when the report loads.
        SetDBLogonForReport(PrepareReportConnection, ActiveReport)
        ActiveReport.VerifyDatabase()
        CrystalReportViewer1.ParameterFieldInfo = pfs
        CrystalReportViewer1.ReportSource = ActiveReport
    End Sub

    Private Sub AST08_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAST08.Enabled = True
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub

    Private Sub AST08_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString

        Me.Text = "AST08  ASSET LIST-LOSS (NOT GROUP BY TYPE) REPORT"
        ' A fresh report object is created on each load, and the close handler releases it.
        ActiveReport = New AST08_Report
        'lkupType
        Try
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"
            Dim dt As DataTable = New DataTable()
            da.Fill(dt)
            Dim row As DataRow = dt.NewRow()
            row("ASSET_TYPE") = ""
            row("TYPE_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(row, 0)
            lkupType.Properties.DataSource = dt
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'lkupLocation
        Try
            Dim da As SqlDataAdapter = New SqlDataAdapter()
            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"
            Dim dt As DataTable = New DataTable()
            da.Fill(dt)
            Dim row As DataRow = dt.NewRow()
            row("LOCATION_ID") = ""
            row("LOCATION_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(row, 0)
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
        ' The text is converted before the date test, so a blank or unparsable entry shows the
        ' warning and no report is built.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            ClearReport()
            ' An empty key from the leading row is sent as "0".
            AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
            AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
            AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
            ' Uses only the year of the converted date; a converted value of 2023-12-31 gives
            ' 2023.
            AddParameterWithValue("@P_DEPRE_YEAR", Year(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)))
            ViewReport()
        End If
    End Sub


    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        lkupLocation.Text = ""
        TbxStockDate.Text = ""
        ' Drops the collected parameters; a later view rebuilds them anyway.
        ClearReport()
    End Sub
End Class
