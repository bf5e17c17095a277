Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class AST07

#Region " Declare "
    Dim d As New dbClass
    Private ActiveReport As ReportDocument
    Dim pfs As New ParameterFields
#End Region

#Region " Method SetDBLogonForReport "
    '++++++++++++++++++++ Start Code Here  ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    '====================================================================================================
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        Dim myTable As Table
        Dim myTableLogonInfo As TableLogOnInfo
        For Each myTable In myReportDocument.Database.Tables
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            'Table.ApplyLogOnInfo determines which database the object qualifies.
            'For table bound to stored procedures, setting 
            'Table.location to be PROCEDURE/dbo.PROCEDURE is enough for
            'the report engine to localize the LogOnInfo based on qualifiers in the
            'location field
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            'but if the table is aliased and its alias is used as its location,
            'Both table.location and table.logoninfo(0)
            '.ConnectionInfo.DatabaseName must be set. 
            'The reason is that a table may be 
            'aliased more than once with different database names. 
            'If the location is
            'an alias, the report engine cannot determine what the database name is 
            'just from the location. Therefore, we need to set the
            'Table.LogOnInfo(s) to contain the database name.
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", StringComparison.OrdinalIgnoreCase) Then
                ' Stored-procedure tables get a fully qualified location, so a location "X" in
                ' database "DB" becomes "DB.dbo.X". The test is a case-insensitive "proc" anywhere
                ' in the table name.
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If
            ' Server and database are written again after ApplyLogOnInfo, for the aliased-table
            ' case the comment above describes.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub
    '====================================================================================================
    Private Function PrepareReportConnection() As ConnectionInfo
        Dim myConnectionInfo As New ConnectionInfo
        With myConnectionInfo
            .AllowCustomConnection = True
            .ServerName = My.Settings.sqlServer
            .DatabaseName = My.Settings.sqlDB
            .UserID = My.Settings.sqlUser
            .Password = "YOUR_DB_PASSWORD"
            .Type = ConnectionInfoType.SQL
        End With

        Return myConnectionInfo
    End Function
    '================================================================================
    '--- Set add parameter ---'
    '================================================================================
    Public Sub AddParameterWithValue(ByVal ParamName As String, ByVal Value As Object)
        ' Each call appends a new field to pfs. Names must match the report's parameter names
        ' exactly.
        Dim PF As New ParameterField
        Dim DP As New ParameterDiscreteValue
        PF.ParameterFieldName = ParamName
        DP.Value = Value
        PF.CurrentValues.Add(DP)
        pfs.Add(PF)
    End Sub
    '================================================================================
    '--- clear report ก่อนเรียกใหม่ ----'
    '================================================================================
    Private Sub ClearReport()
        ' This only resets the collected parameters. The viewer keeps showing the last report.
        pfs = New ParameterFields
    End Sub
    '================================================================================
    '--- View Report ---'
    Public Sub ViewReport()
        SetDBLogonForReport(PrepareReportConnection, ActiveReport)
        ' The logon must already be applied to every table before verification, or the check runs
        ' against the connection stored in the report.
        ActiveReport.VerifyDatabase()
        ' Parameters are handed to the viewer before the report source is set.
        CrystalReportViewer1.ParameterFieldInfo = pfs
        CrystalReportViewer1.ReportSource = ActiveReport
    End Sub
    '================================================================================
#End Region

#Region " Event Form "
    Private Sub AST07_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' ทำให้สามารถเรียกใช้  Form  ได้อีก
        main.mnuAST07.Enabled = True
        If ActiveReport IsNot Nothing Then
            ActiveReport.Close()
            ActiveReport.Dispose()
        End If
    End Sub
    Private Sub AST07_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Both adapters below use sqlconn, so its connection string must be set first.
        ' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
        If My.Settings.selectedServer = "SQL Server" Then sqlconn.ConnectionString = d.getSqlConnectionString
        Me.Text = "AST07  ASSET LIST-LOSS (NOT GROUP BY TYPE) REPORT"

        ' One report instance per form load, reused by every View Report click.
        ActiveReport = New AST07_Report()

        Try
            Dim d_adp As New SqlClient.SqlDataAdapter
            d_adp.SelectCommand = sqlconn.CreateCommand
            d_adp.SelectCommand.CommandText = "select TYPE_ID ASSET_TYPE, TYPE_NAME_THA from ASSET_TYPE ORDER BY TYPE_ID"
            Dim d_data As New DataTable
            d_adp.Fill(d_data)
            '-- ใส่ ทั้งหมด เพิ่มเข้าไปใน datatable
            Dim newRow As DataRow
            newRow = d_data.NewRow
            ' The blank row at index 0 stands for "all". The click handler turns a blank value
            ' into "0" for the report.
            newRow("ASSET_TYPE") = ""  '  ใส่ค่าเป็น ค่าว่าง  หมายถึง ทั้งหมด
            newRow("TYPE_NAME_THA") = "ทั้งหมด"
            d_data.Rows.InsertAt(newRow, 0)
            '-----------------
            Me.lkupType.Properties.DataSource = d_data
            ' The designer columns point at TYPE_ID and TYPE_NAME_ENG. They are rebound here to
            ' the names this query returns.
            Me.lkupType.Properties.Columns(0).FieldName = "ASSET_TYPE"
            Me.lkupType.Properties.Columns(1).FieldName = "TYPE_NAME_THA"
            Me.lkupType.Properties.DisplayMember = "ASSET_TYPE"
            Me.lkupType.Properties.ValueMember = "ASSET_TYPE"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Try
            Dim d_adp As New SqlClient.SqlDataAdapter
            d_adp.SelectCommand = sqlconn.CreateCommand
            d_adp.SelectCommand.CommandText = "select LOCATION_ID, LOCATION_NAME_THA from asset_location ORDER BY LOCATION_ID"
            Dim d_data As New DataTable
            d_adp.Fill(d_data)
            '-- ใส่ ทั้งหมด เพิ่มเข้าไปใน datatable
            Dim newRow As DataRow
            newRow = d_data.NewRow
            newRow("LOCATION_ID") = ""  '  ใส่ค่าเป็น ค่าว่าง  หมายถึง ทั้งหมด
            newRow("LOCATION_NAME_THA") = "ทั้งหมด"
            d_data.Rows.InsertAt(newRow, 0)
            '-----------------

            Me.lkupLocation.Properties.DataSource = d_data
            ' Same rebinding as the type lookup, onto the location query's columns.
            Me.lkupLocation.Properties.Columns(0).FieldName = "LOCATION_ID"
            Me.lkupLocation.Properties.Columns(1).FieldName = "LOCATION_NAME_THA"
            Me.lkupLocation.Properties.DisplayMember = "LOCATION_ID"
            Me.lkupLocation.Properties.ValueMember = "LOCATION_ID"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub BtnViewReport_Click(sender As System.Object, e As System.EventArgs) Handles BtnViewReport.Click
        ' เรียกรายงาน
        If Me.TbxStockDate.Text.Trim = "" OrElse Not IsDate(DateFunction.ThDate2DBDate(Me.TbxStockDate.Text.Trim)) Then
            ' Only emptiness is checked here. The editor mask limits the format to dd/mm/yyyy
            ' digits.
            MessageBox.Show("กรุณากรอก [Stock Date]", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        ' EditValue is an Object, so this comparison is late-bound. An unselected lookup (Nothing)
        ' also compares equal to "" and sends "0".
        Me.ClearReport()
        Me.AddParameterWithValue("@ASSET_TYPE", IIf(Me.lkupType.EditValue = "", "0", Me.lkupType.EditValue))
        Me.AddParameterWithValue("@DEP_CODE", IIf(Me.lkupLocation.EditValue = "", "0", Me.lkupLocation.EditValue))
        Me.AddParameterWithValue("@STOCK_DATE", DateFunction.ThDate2DBDate(Me.TbxStockDate.Text.Trim))
        ' The year comes from the same converted date as @STOCK_DATE, so the two parameters always
        ' agree.
        Me.AddParameterWithValue("@P_DEPRE_YEAR", Year(DateFunction.ThDate2DBDate(Me.TbxStockDate.Text.Trim)))
        Me.ViewReport()
    End Sub
    Private Sub BtnClear_Click(sender As System.Object, e As System.EventArgs) Handles BtnClear.Click
        ' เคลียร์จอใหม่
        Me.lkupLocation.Text = ""
        Me.TbxStockDate.Text = ""
        Me.ClearReport()
    End Sub
#End Region
End Class
