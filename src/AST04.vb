Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Public Class AST04

    ''' <summary>
    ''' d is used only in the Load handler, to supply the SQL Server connection string.
    ''' </summary>
    Private d As New dbClass
    Dim ActiveReport As ReportDocument
    ''' <summary>
    ''' pfs collects the report parameters between ClearReport and ViewReport, and the view click
    ''' rebuilds it from scratch each time.
    ''' </summary>
    Dim pfs As New CrystalDecisions.Shared.ParameterFields

    ''' <summary>
    ''' Points every table of the report at the server and database in the given connection info, so
    ''' the report reads from the configured database instead of the one stored in the report file.
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        Dim myTables As Tables = myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            ' Below is a hack to set the location of
            ' CR tables based on stored procedures.
            ' Please see:
            ' http://msdn2.microsoft.com/en-us/library/ms224581.aspx
            ' ... and ...
            ' http://msdn2.microsoft.com/en-us/library/ms151036.aspx
            If (myTable.Name.IndexOf("proc", System.StringComparison.OrdinalIgnoreCase) > -1) AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", System.StringComparison.OrdinalIgnoreCase) Then
                ' Example: with DatabaseName "ASSETDB" and a table named "sp_proc_x" located at
                ' "sp_proc_x", the location becomes "ASSETDB.dbo.sp_proc_x". The StartsWith test
                ' stops a later call from adding the prefix a second time.
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    ''' <summary>
    ''' Reads the server, database and user from application settings on every call, so a changed
    ''' setting takes effect at the next ViewReport.
    ''' </summary>
    Private Function PrepareReportConnection() As ConnectionInfo
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        myConnectionInfo.AllowCustomConnection = True
        myConnectionInfo.ServerName = My.Settings.sqlServer
        myConnectionInfo.DatabaseName = My.Settings.sqlDB
        myConnectionInfo.UserID = My.Settings.sqlUser
        myConnectionInfo.Password = "<sql-password>"
        myConnectionInfo.Type = ConnectionInfoType.SQL

        Return myConnectionInfo
    End Function


    ''' <summary>
    ''' Each call appends one parameter holding a single discrete value. Calling it twice with the
    ''' same name adds a second entry rather than replacing the first, which is why the view click
    ''' calls ClearReport beforehand.
    ''' </summary>
    Public Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        Dim crParameterFieldDefinition As ParameterField = New ParameterField
        Dim crParameterDiscreteValue As ParameterDiscreteValue = New ParameterDiscreteValue
        crParameterFieldDefinition.ParameterFieldName = ParamName
        crParameterDiscreteValue.Value = Value
        crParameterFieldDefinition.CurrentValues.Add(crParameterDiscreteValue)
        pfs.Add(crParameterFieldDefinition)
    End Sub

    Private Sub ClearReport()
        ' A new collection is created rather than the old one being emptied, so a viewer still
        ' referring to the previous object keeps its values.
        pfs = New CrystalDecisions.Shared.ParameterFields
    End Sub


    ''' <summary>
    ''' Needs ActiveReport, which Load assigns. Logon info is applied before VerifyDatabase so
    ''' verification runs against the configured database, and the parameters are handed over before
    ''' the report source is set.
    ''' </summary>
    Public Sub ViewReport()
        SetDBLogonForReport(PrepareReportConnection, ActiveReport)
        ActiveReport.VerifyDatabase()
        CrystalReportViewer1.ParameterFieldInfo = pfs
        CrystalReportViewer1.ReportSource = ActiveReport
    End Sub

    Private Sub AST04_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the menu entry on main so the report can be opened again once this form
        ' closes.
        main.mnuAST04.Enabled = True
        ' The Nothing check covers a form that closes before Load has created the report.
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If


    End Sub


    Private Sub AST04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' This must be set before either adapter below uses sqlconn. Fill opens and closes the
        ' connection itself.
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString()
        Me.Text = "AST04  ASSET WRONG DEPARTMENT REPORT"
        ActiveReport = New AST04_Report

        Try
            Dim da As New SqlClient.SqlDataAdapter

            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"

            Dim dt As New DataTable
            da.Fill(dt)

            ' A row with an empty key is placed first as the catch-all choice. The view click
            ' turns that empty selection into "0" for the report parameter.
            Dim new_row As DataRow = dt.NewRow
            new_row("ASSET_TYPE") = ""
            new_row("TYPE_NAME_THA") = "ทั้งหมด"

            dt.Rows.InsertAt(new_row, 0)

            lkupType.Properties.DataSource = dt
            ' Column setup assumes the lookup already has at least two columns defined.
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"

        Catch ex As Exception
            ' A failed query only shows its message, so the lookup stays without data and the form
            ' still opens.
            MsgBox(ex.Message)
        End Try

        Try
            Dim da As New SqlClient.SqlDataAdapter

            da.SelectCommand = sqlconn.CreateCommand
            da.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"

            Dim dt As New DataTable
            da.Fill(dt)

            ' This is the same catch-all first row as for the type lookup, here with an empty
            ' LOCATION_ID.
            Dim new_row As DataRow = dt.NewRow
            new_row("LOCATION_ID") = ""
            new_row("LOCATION_NAME_THA") = "ทั้งหมด"
            dt.Rows.InsertAt(new_row, 0)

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
        ' The entered text is converted by ThDate2DBDate, and the result must parse as a date;
        ' otherwise no parameters are built and the report is not shown.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ClearReport()
        ' Example: picking the first row gives EditValue "" and sends "0", while picking type "A1"
        ' sends "A1".
        AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
        AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
        AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
        ' The year is taken from the same converted date as @STOCK_DATE, so the two parameters
        ' always agree.
        AddParameterWithValue("@P_DEPRE_YEAR", DateAndTime.Year(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)))

        ViewReport()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' Resets the three inputs, and ClearReport drops the parameters gathered for the next run.
        lkupType.Text = ""
        lkupLocation.Text = ""
        TbxStockDate.Text = ""
        ClearReport()
    End Sub

End Class
