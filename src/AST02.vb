' Builds an asset loss report in a Crystal Reports viewer. On load, the form fills the type and
' location lookups from SQL queries, each headed by a row with an empty key. The view button
' checks the stock date, rebuilds the parameter collection and passes it to ViewReport, which
' applies logon details and binds the report. The parameter collection `pfs` is shared state:
' ClearReport must run before the AddParameterWithValue calls, and ViewReport reads the result.
' ActiveReport is created in Load and closed and disposed when the form closes.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Public Class AST02

    ''' <summary>
    ''' Used only in Load, to supply the SQL Server connection string.
    ''' </summary>
    Private d As New dbClass

    ''' <summary>
    ''' Set in Load, so ViewReport depends on Load having run; released in FormClosed.
    ''' </summary>
    Private ActiveReport As ReportDocument
    ''' <summary>
    ''' Collects parameters between ClearReport and ViewReport; the viewer receives this same
    ''' collection.
    ''' </summary>
    Private pfs As New ParameterFields

#Region "Report Management"

#Region "Database Connectivity"

    ''' <summary>
    ''' แก้ไขข้อมูล connection สำหรับแต่ละ table ภายใน report
    ''' </summary>
    ''' <param name="myConnectionInfo"></param>
    ''' <param name="myReportDocument"></param>
    ''' <remarks></remarks>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables = myReportDocument.Database.Tables
        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTableLogonInfo As TableLogOnInfo

        For Each myTable In myTables
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            ' Tables whose name contains "proc" in any case get a database and schema prefix
            ' unless they already have one. With DatabaseName "X", location "procA" becomes
            ' "X.dbo.procA", while "x.DBO.procA" is left as it is.
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", StringComparison.OrdinalIgnoreCase) Then
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If
            ' After ApplyLogOnInfo, server and database are also written directly into the table's
            ' own LogOnInfo.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    ''' <summary>
    ''' เตรียม connection สำหรับแสดงผลในส่วนที่เป็น Report Document
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PrepareReportConnection() As ConnectionInfo
        ' Every setting comes from My.Settings, and the type is fixed to SQL, so each table in
        ' SetDBLogonForReport gets the same target.
        Dim ci As New ConnectionInfo
        ci.AllowCustomConnection = True
        ci.ServerName = My.Settings.sqlServer 'Host Name
        ci.DatabaseName = My.Settings.sqlDB
        ci.UserID = My.Settings.sqlUser
        ci.Password = "<DB_PASSWORD>"
        ci.Type = ConnectionInfoType.SQL
        Return ci
    End Function

#End Region

#Region "CrystalReportViewer Mgt"

    ''' <summary>
    ''' เติม Parameter เพื่อส่งให้ report
    ''' </summary>
    ''' <param name="ParamName"></param>
    ''' <param name="Value"></param>
    ''' <remarks></remarks>
    Public Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        ' Each call appends a new field, so calling twice with one name adds two fields with that
        ' name.
        Dim pf As New ParameterField
        Dim pfd1 As New ParameterDiscreteValue
        pf.ParameterFieldName = ParamName
        pfd1.Value = Value
        pf.CurrentValues.Add(pfd1)
        pfs.Add(pf)
    End Sub

    ''' <summary>
    ''' Reset crystal report
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearReport()
        ' Replaces the collection rather than emptying it, so the viewer keeps its previous
        ' reference until ViewReport assigns the new one.
        pfs = New ParameterFields
    End Sub

    ''' <summary>
    ''' แสดงผล report
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ViewReport()
        ' Logon must be applied before VerifyDatabase, and parameters are set before ReportSource
        ' so the viewer has them when it binds the report.
        Me.SetDBLogonForReport(Me.PrepareReportConnection, ActiveReport)
        ActiveReport.VerifyDatabase()
        Me.CrystalReportViewer1.ParameterFieldInfo = pfs
        Me.CrystalReportViewer1.ReportSource = ActiveReport
    End Sub

#End Region

#End Region

#Region "Form Event"

    Private Sub AST02_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Re-enables the menu item on main so this report can be opened again.
        main.mnuAST02.Enabled = True
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub

    Private Sub AST02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString()
        Dim drd As DataRow

        Text = "AST02  ASSET LOSS REPORT"
        ActiveReport = New AST02_Report
        '######################################################################################
        'load combobox
        Try
            '---------------------- type
            Dim daTy As New SqlClient.SqlDataAdapter
            daTy.SelectCommand = sqlconn.CreateCommand
            daTy.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"

            Dim dtTy As New DataTable
            daTy.Fill(dtTy)

            ' The blank-key row goes at index 0 so it is the first choice; BtnViewReport_Click
            ' turns its empty key into "0".
            drd = dtTy.NewRow
            drd("ASSET_TYPE") = ""
            drd("TYPE_NAME_THA") = "ทั้งหมด"
            dtTy.Rows.InsertAt(drd, 0)

            lkupType.Properties.DataSource = dtTy
            ' Columns are bound by position, so the lookup must already define at least two
            ' columns.
            lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            '--------------------------------------------
            lkupType.Properties.DisplayMember = "ASSET_TYPE"
            lkupType.Properties.ValueMember = "ASSET_TYPE"
        Catch ex As Exception
            ' A failed query only shows a message, and the lookup stays unbound while the form
            ' still opens.
            MsgBox(ex.Message)
        End Try
        '-----------------------------------------------
        Try
            '---------------------- location
            Dim daA As New SqlClient.SqlDataAdapter
            ' Same pattern as the type lookup, using the location table.
            daA.SelectCommand = sqlconn.CreateCommand
            daA.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"

            Dim dtA As New DataTable
            daA.Fill(dtA)

            drd = dtA.NewRow
            drd("LOCATION_ID") = ""
            drd("LOCATION_NAME_THA") = "ทั้งหมด"
            dtA.Rows.InsertAt(drd, 0)

            lkupLocation.Properties.DataSource = dtA
            lkupLocation.Properties.Columns(0).FieldName = "LOCATION_ID"
            lkupLocation.Properties.Columns(1).FieldName = "LOCATION_NAME_THA"
            '--------------------------------------------
            lkupLocation.Properties.DisplayMember = "LOCATION_ID"
            lkupLocation.Properties.ValueMember = "LOCATION_ID"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        '######################################################################################

    End Sub

#End Region

    Private Sub BtnViewReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewReport.Click
        ' The mask only limits the shape to dd/MM/yyyy; an empty box or a day the month lacks
        ' still gets through it, so both are checked here.
        If TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)) Then
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ClearReport()
        ' An empty selection becomes "0". The location value is sent as @DEP_CODE.
        AddParameterWithValue("@ASSET_TYPE", IIf(lkupType.EditValue = "", "0", lkupType.EditValue))
        AddParameterWithValue("@DEP_CODE", IIf(lkupLocation.EditValue = "", "0", lkupLocation.EditValue))
        AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim))
        ' The depreciation year is taken from the converted stock date. For example, a converted
        ' date in 2023 gives 2023.
        AddParameterWithValue("@P_DEPRE_YEAR", Year(DateFunction.ThDate2DBDate(TbxStockDate.Text.Trim)))
        ViewReport()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' The type lookup is left as it is, and the viewer keeps showing its current report; only
        ' the parameters are dropped.
        lkupLocation.Text = ""
        TbxStockDate.Text = ""
        ClearReport()
    End Sub
End Class
