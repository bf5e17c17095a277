''' <summary>
''' Form that shows an asset list report. On load it fills two lookups with asset types and
''' locations from SQL Server and creates the report document. On the view button it checks the
''' stock date, rebuilds the parameter collection and hands both to the viewer. Parameters build up
''' in pfs through AddParameterWithValue and are reset by ClearReport, so each view starts by
''' clearing. ViewReport expects ActiveReport to have been created in Load. Closing the form
''' re-enables the menu item on main and releases the report.
''' </summary>
Public Class AST05

    Dim d As New dbClass

    Private ActiveReport As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Dim pfs As New CrystalDecisions.Shared.ParameterFields

    ''' <summary>
    ''' Points every table of the report at the given connection, so the report reads from the
    ''' configured server and database.
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As CrystalDecisions.Shared.ConnectionInfo, ByVal myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            ' Tables whose name contains "proc" get the database and dbo schema prefixed to their
            ' location, for example "X.dbo." plus the old location when the database is X. The
            ' StartsWith check keeps a location that already carries the prefix from getting it
            ' twice.
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName + ".dbo.", StringComparison.OrdinalIgnoreCase) Then
                myTable.Location = myConnectionInfo.DatabaseName + ".dbo." + myTable.Location
            End If
            ' Server and database are also set on the table's own LogOnInfo after ApplyLogOnInfo.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    ''' <summary>
    ''' Builds SQL Server connection details from the application settings. ViewReport passes the
    ''' result to SetDBLogonForReport.
    ''' </summary>
    Private Function PrepareReportConnection() As CrystalDecisions.Shared.ConnectionInfo
        Dim ReportConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        ReportConnectionInfo.AllowCustomConnection = True
        ReportConnectionInfo.ServerName = My.Settings.sqlServer
        ReportConnectionInfo.DatabaseName = My.Settings.sqlDB
        ReportConnectionInfo.UserID = My.Settings.sqlUser
        ReportConnectionInfo.Password = "YOUR_DB_PASSWORD"
        ReportConnectionInfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
        Return ReportConnectionInfo
    End Function

    ''' <summary>
    ''' Each call appends one field with a single discrete value to pfs. Nothing here checks names,
    ''' so calling twice with the same name adds two fields.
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
    ''' Replaces the collection rather than emptying it, so parameters from an earlier view are not
    ''' carried into the next one.
    ''' </summary>
    Private Sub ClearReport()
        pfs = New CrystalDecisions.Shared.ParameterFields
    End Sub
    Public Sub ViewReport()

        ' The logon must be applied before VerifyDatabase, and the parameters assigned before the
        ' report source, so the viewer has its values when it opens the report.
        SetDBLogonForReport(PrepareReportConnection(), ActiveReport)
        ActiveReport.VerifyDatabase()
        CrystalReportViewer1.ParameterFieldInfo = pfs
        CrystalReportViewer1.ReportSource = ActiveReport

    End Sub

    Private Sub AST05_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAST05.Enabled = True
        ' ActiveReport is Nothing only if Load did not reach its creation.
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub

    Private Sub AST05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString
        Me.Text = "AST05  ASSET LIST REPORT"
        ActiveReport = New AST05_Report


        'Load Type Lookup Data
        Try

            Dim sqlCmd2 = New System.Data.SqlClient.SqlDataAdapter
            Dim dr As DataRow

            sqlCmd2.SelectCommand = sqlconn.CreateCommand
            sqlCmd2.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"
            Dim dt As New DataTable
            sqlCmd2.Fill(dt)

            ' An extra row with an empty key is placed first so the user can choose no filter.
            ' BtnViewReport_Click turns that empty value into "0".
            dr = dt.NewRow()
            dr("ASSET_TYPE") = ""
            dr("TYPE_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(dr, 0)

            lkupType.Properties.DataSource = dt
            ' The lookup shows and returns the ID column; the name column only appears in the
            ' dropdown list.
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        'Load Location Lookup Data
        Try

            Dim sqlCmd2 = New System.Data.SqlClient.SqlDataAdapter
            Dim dr As DataRow

            sqlCmd2.SelectCommand = sqlconn.CreateCommand
            sqlCmd2.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"
            Dim dt As New DataTable
            sqlCmd2.Fill(dt)

            ' Same empty-key first row as for types, mapped to "0" on view.
            dr = dt.NewRow()
            dr("LOCATION_ID") = ""
            dr("LOCATION_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(dr, 0)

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
        ' The text is converted by DateFunction.ThDate2DBDate first, and the result must pass
        ' IsDate; otherwise the user gets a warning and no report is shown.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ClearReport()
        ' Empty selections become "0". Types and locations go in as their IDs.
        AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
        AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
        AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
        ' The year is taken from the same converted date.
        AddParameterWithValue("@P_DEPRE_YEAR", Year(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)))
        ViewReport()

    End Sub

    ''' <summary>
    ''' Clears the location text and date and drops any built parameters; the type lookup and the
    ''' viewer are not changed.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        lkupLocation.Text = ""
        TbxStockDate.Text = ""

        ClearReport()
    End Sub
End Class
