' Reads report parameter definitions from an embedded XML resource, stages the chosen report's
' parameters in paramTable, checks them and turns them into Crystal Reports parameter fields, then
' runs a MySQL query whose rows feed the report viewer. Callers set activeReport through
' initReport, then call initial, which parses the XML, fills paramTable and defaultTable, and
' stores the SQL text. The View button validates through PrepareParameter, fills SelectedDataTable
' with the same values bound as ?-named MySQL parameters, applies logon info and shows the report.
' defaultTable keeps the starting values so the Clear button can restore them row by row.
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text.RegularExpressions
Imports System.Drawing
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class reportViewerForMySQL
    Dim g As New generalClass
    Dim d As New dbClass


    Dim mysqlconn As New MySqlConnection
    ''' <summary>
    ''' One entry per REPORT element in the XML. Each element holds one parameter, so a report with
    ''' three parameters shows up as three entries that share a reportID.
    ''' </summary>
    Dim reportList As New List(Of report)
    ''' <summary>
    ''' initReport sets this to reportName, but initial overwrites it with reportID, and that value
    ''' is the one fillToTable filters on.
    ''' </summary>
    Dim selectedReport As String = ""
    ''' <summary>
    ''' Must be set through initReport before View is clicked, otherwise btnView_Click returns
    ''' without doing anything.
    ''' </summary>
    Dim activeReport As ReportDocument
    Dim _sqlCmd As String = ""
    ''' <summary>
    ''' Supplied by the caller of initial. It is cleared and refilled on every View and then becomes
    ''' the report's data source.
    ''' </summary>
    Dim SelectedDataTable As DataTable

    Public Sub initReport(ByVal reportFile As ReportDocument, ByVal reportName As String)
        activeReport = reportFile
        selectedReport = reportName
    End Sub


#Region "Initial"
    Sub initial(ByVal reportID As String, ByVal sqlCmd As String, ByVal inputDataTable As DataTable)
        SelectedDataTable = inputDataTable
        mysqlconn.ConnectionString = d.getSqlConnectionString

        reportList.Clear()
        Dim ds As New DataSet
        ' The report_parameter resource text is parsed as XML straight from memory.
        Dim sr As TextReader = New StringReader(My.Resources.report_parameter)
        Dim reader As XmlReader = New XmlTextReader(sr)
        Dim rptItem As New report

        reader.MoveToContent()
        ' A REPORT start tag begins a new item. Each field tag calls reader.Read() to step onto
        ' its text node and stores that node's Value. The REPORT end tag adds the finished item to
        ' reportList.
        While (reader.Read())
            If reader.NodeType = XmlNodeType.Element Then
                Select Case reader.Name
                    Case "REPORT"
                        rptItem = New report
                    Case "REPORT_ID"
                        reader.Read()
                        rptItem.reportID = reader.Value.ToString
                    Case "PARAM_ID"
                        reader.Read()
                        rptItem.paramID = reader.Value.ToString
                    Case "PARAM_NAME"
                        reader.Read()
                        rptItem.paramName = reader.Value.ToString
                    Case "PARAM_DESC"
                        reader.Read()
                        rptItem.paramDesc = reader.Value.ToString
                    Case "PARAM_NO"
                        reader.Read()
                        rptItem.paramNo = reader.Value.ToString
                    Case "REQUIRE_VALID"
                        reader.Read()
                        rptItem.requireValid = reader.Value.ToString
                    Case "CAL_PATTERN"
                        reader.Read()
                        rptItem.calPattern = reader.Value.ToString
                    Case "DEFAULT"
                        reader.Read()
                        rptItem.defaultValue = reader.Value.ToString
                    Case "RANGE_VALID_FROM"
                        reader.Read()
                        rptItem.rangeValidFrom = reader.Value.ToString
                    Case "RANGE_VALID_TO"
                        reader.Read()
                        rptItem.rangeValidTo = reader.Value.ToString
                End Select
            ElseIf reader.NodeType = XmlNodeType.EndElement Then
                If reader.Name = "REPORT" Then
                    reportList.Add(rptItem)
                End If
            End If
        End While

        ' Must be set before fillToTable runs, because that method keeps only the entries whose
        ' reportID equals it.
        selectedReport = reportID
        fillToTable()
        _sqlCmd = sqlCmd
    End Sub
#End Region

#Region "Fill Table"
    Private Sub fillToTable()

        paramTable.Clear()
        Dim rowsarray() As DataRow
        ' Clone copies only the schema, so tmptable can stage the matching rows for sorting
        ' without touching paramTable.
        Dim tmptable As DataTable = paramTable.Clone
        tmptable.Clear()

        defaultTable.Clear()

        For Each row As report In reportList
            If row.reportID = selectedReport Then
                Dim newRow As DataRow = tmptable.NewRow
                newRow("REPORT_ID") = row.reportID.Trim
                newRow("PARAM_ID") = row.paramID.Trim
                newRow("PARAM_NAME") = row.paramName.Trim
                newRow("PARAM_DESC") = row.paramDesc.Trim
                newRow("PARAM_NO") = row.paramNo.Trim
                newRow("REQUIRE_VALID") = row.requireValid.Trim
                newRow("CAL_PATTERN") = row.calPattern.Trim
                newRow("DEFAULT") = row.defaultValue.Trim
                newRow("RANGE_VALID_FROM") = row.rangeValidFrom.Trim
                newRow("RANGE_VALID_TO") = row.rangeValidTo.Trim
                tmptable.Rows.Add(newRow)
            End If
        Next

        ' An empty filter keeps every row, sorted by PARAM_NO according to that column's data
        ' type. If the column holds strings, "10" sorts before "2".
        rowsarray = tmptable.Select("", "PARAM_NO")

        If rowsarray.Length > 0 Then
            For i As Integer = 0 To rowsarray.Length - 1
                Dim datarow As DataRow = paramTable.NewRow
                datarow("REPORT_ID") = rowsarray(i)("REPORT_ID")
                datarow("PARAM_ID") = rowsarray(i)("PARAM_ID")
                datarow("PARAM_NAME") = rowsarray(i)("PARAM_NAME")
                datarow("PARAM_DESC") = rowsarray(i)("PARAM_DESC")
                datarow("PARAM_NO") = rowsarray(i)("PARAM_NO")
                datarow("REQUIRE_VALID") = rowsarray(i)("REQUIRE_VALID")
                datarow("CAL_PATTERN") = rowsarray(i)("CAL_PATTERN")
                datarow("DEFAULT") = rowsarray(i)("DEFAULT")
                datarow("RANGE_VALID_FROM") = rowsarray(i)("RANGE_VALID_FROM")
                datarow("RANGE_VALID_TO") = rowsarray(i)("RANGE_VALID_TO")
                paramTable.Rows.Add(datarow)

                ' defaultTable gets its rows in the same order as paramTable, so row i in each
                ' describes the same parameter. btnClear_Click depends on this.
                Dim newDefaultRow As DataRow = defaultTable.NewRow
                newDefaultRow("PARAM_NO") = rowsarray(i)("PARAM_NO")
                newDefaultRow("DEFAULT") = rowsarray(i)("DEFAULT")
                defaultTable.Rows.Add(newDefaultRow)

            Next
        End If

    End Sub
#End Region

#Region "Prepare Cr Parameter"
    ''' <summary>
    ''' Walks paramTable in row order. The first failing row sets ReturnMsg (naming the parameter by
    ''' PARAM_NAME) and returns Nothing. Otherwise it returns one field per row, each with a single
    ''' discrete value.
    ''' </summary>
    Private Function PrepareParameter(ByRef ReturnMsg As String) As ParameterFields

        Dim ParameterFieldDefinitions As New ParameterFields

        ' These arrays hold indices 0 to 20, so this loop can handle at most 21 parameter rows.
        Dim CRParameterField(20) As ParameterField
        Dim CRParameterDiscreteValue(20) As ParameterDiscreteValue

        Dim i As Integer = 0
        For i = 0 To paramTable.Rows.Count - 1
            Dim ReportParameterName As String = paramTable.Rows(i)("PARAM_ID").ToString
            Dim ParameterValue As String = paramTable.Rows(i)("DEFAULT").ToString
            Dim CalPattern As String = paramTable.Rows(i)("CAL_PATTERN").ToString

            Dim CRDefault As String = ParameterValue

            CRParameterField(i) = New ParameterField
            CRParameterField(i).ParameterFieldName = ReportParameterName
            CRParameterDiscreteValue(i) = New ParameterDiscreteValue

            ' A required parameter fails when its DEFAULT is blank or only spaces, whatever its
            ' pattern.
            If paramTable.Rows(i)("Require_Valid").ToString = "1" And ParameterValue.Trim = "" Then
                ReturnMsg = "ต้องกรอกพารามิเตอร์  " & paramTable.Rows(i)("PARAM_NAME").ToString
                Return Nothing
            End If

            If CalPattern = "Date" Then
                ' Unlike the number patterns, this one is not anchored, so IsMatch passes when a
                ' date-like run such as "31/12/2023" appears anywhere in the value. g.checkDate
                ' then decides whether the value is accepted.
                Dim regexOne As New Regex("([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]")
                ' An empty value skips conversion and is sent as the empty string. It only reaches
                ' this point when the parameter is not required.
                If Not ParameterValue = "" Then
                    If regexOne.IsMatch(ParameterValue) Then
                        If g.checkDate(ParameterValue) Then
                            CRDefault = g.dateConvert(ParameterValue)
                        Else
                            ReturnMsg = "ค่า วันเดือนปี ในพารามิเตอร์ " & paramTable.Rows(i)("PARAM_NAME").ToString & " ที่ระบุไม่สามารถใช้ได้"
                            Return Nothing
                        End If
                    Else
                        ReturnMsg = "กรุณากรอกค่าในพารามิเตอร์ " & paramTable.Rows(i)("PARAM_NAME").ToString & " ในรูปแบบ dd/mm/yyyy เท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf CalPattern = "Number" Then
                ' This pattern is anchored, so the whole value must be a whole number before CInt
                ' converts it.
                Dim regexOne As New Regex("^\s*[-+]?[0-9]+\s*$")
                If Not ParameterValue = "" Then
                    If regexOne.IsMatch(ParameterValue) Then
                        ' For example, " 042 " matches and CInt gives 42, so "42" is sent. Digits
                        ' beyond the Integer range make CInt throw, and nothing here catches that.
                        CRDefault = CInt(ParameterValue).ToString.Trim
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i)("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf CalPattern = "Currency" Then
                ' Accepts values such as "12.50", ".5" or "-3". Val then parses the value and "n3"
                ' formats it with three decimals and the current culture's group separator, so
                ' "1234.5" becomes "1,234.500" under en-US.
                Dim regexOne As New Regex("^\s*[-+]?\d*\.?\d+\s*$")
                If Not ParameterValue = "" Then

                    If regexOne.IsMatch(ParameterValue) Then
                        CRDefault = Val(ParameterValue).ToString("n3")
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i)("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf CalPattern = "Text" Then
                ' Text values are only trimmed. A CAL_PATTERN outside these four passes the raw
                ' value through unchanged.
                CRDefault = ParameterValue.Trim
            End If

            ' The range is checked only when at least one bound is given. An empty lower bound reads
            ' as 0 through Val, so a range of "" to "100" means 0 to 100. An empty upper bound sets
            ' no upper limit.
            If paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim = "" And paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim = "" Then

            Else
                ' Only Number and Currency values are range-checked, and the raw ParameterValue is
                ' compared, not CRDefault. With a range of 1 to 12, the value "13" gives Val 13 >
                ' 12 and fails.
                If CalPattern = "Number" Or CalPattern = "Currency" Then
                    If Val(ParameterValue) < Val(paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim) Or (paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim <> "" AndAlso Val(ParameterValue) > Val(paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim)) Then
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i)("PARAM_NAME").ToString & " ให้อยู่ในช่วงที่กำหนดคือ ตั้งแต่ " & paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim & " ถึง " & paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim
                        Return Nothing
                    End If
                End If
            End If

            ' The report receives the converted value. The SQL query in btnView_Click, by
            ' contrast, binds the raw DEFAULT text from paramTable.
            CRParameterDiscreteValue(i).Value = CRDefault
            CRParameterField(i).CurrentValues.Add(CRParameterDiscreteValue(i))
            ParameterFieldDefinitions.Add(CRParameterField(i))

        Next

        Return ParameterFieldDefinitions
    End Function
#End Region

    ''' <summary>
    ''' Restores each DEFAULT by row index from defaultTable. This relies on both tables having been
    ''' filled together, in the same order, by fillToTable.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If paramTable.Rows.Count > 0 Then
            For i As Integer = 0 To paramTable.Rows.Count - 1
                paramTable.Rows(i)("DEFAULT") = defaultTable.Rows(i)("DEFAULT").ToString.Trim
            Next
        End If
    End Sub


    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        If activeReport Is Nothing Then Exit Sub

        Dim crParameterFieldDefinitions As CrystalDecisions.Shared.ParameterFields
        Dim ReturnMsg As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        crParameterFieldDefinitions = PrepareParameter(ReturnMsg)
        ' Failure is detected through ReturnMsg rather than through the Nothing return value. The
        ' cursor is reset before the message box appears.
        If Not ReturnMsg = "" Then
            Me.Cursor = Cursors.Default
            MsgBox(ReturnMsg)
            Exit Sub
        End If

        Dim ds As New mysqlReportDS
        Try
            mysqlconn.Open()
            Dim mysqlCommand As MySqlCommand = mysqlconn.CreateCommand()
            Dim da As MySqlDataAdapter
            mysqlCommand.CommandText = _sqlCmd
            da = New MySqlDataAdapter
            da.SelectCommand = mysqlCommand

            Dim paramID As String
            Dim ParameterValue As String
            For i As Integer = 0 To paramTable.Rows.Count - 1
                paramID = paramTable.Rows(i)("PARAM_ID").ToString
                ParameterValue = paramTable.Rows(i)("DEFAULT").ToString
                ' "@startDate" becomes "?startDate", so _sqlCmd must refer to its parameters with
                ' the ? prefix and the same names.
                paramID = "?" & paramID.Replace("@", "")
                da.SelectCommand.Parameters.AddWithValue(paramID, ParameterValue)
            Next

            ' Clearing first means each View replaces the previous rows instead of appending to
            ' them.
            SelectedDataTable.Clear()
            da.Fill(SelectedDataTable)

        Catch ex As Exception
            ' Errors are passed to g.sendError and execution carries on, so the report is still
            ' shown with whatever SelectedDataTable holds.
            g.sendError(ex.Message)
        Finally
            ' mysqlconn is a field reused on every click, so it is closed here whether or not the
            ' query succeeded.
            mysqlconn.Close()
        End Try


        Dim myTableLogOnInfos As New TableLogOnInfos
        Dim myTableLogonInfo As New TableLogOnInfo
        Dim myConnectionInfo As New ConnectionInfo
        Dim mainRT As New ReportDocument

        ' The logon values come from application settings, not from the connection string used for
        ' the query above.
        With myConnectionInfo
            .ServerName = My.Settings.mysqlServer
            .DatabaseName = My.Settings.mysqlDB
            .UserID = My.Settings.mysqlUser
            .Password = My.Settings.mysqlPassword
        End With


        Dim CRTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim CRTables As Tables = activeReport.Database.Tables
        ' Every table in activeReport receives the same connection info.
        For Each CRTable In CRTables
            myTableLogonInfo = CRTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            CRTable.ApplyLogOnInfo(myTableLogonInfo)
        Next

        activeReport.SetDataSource(SelectedDataTable)

        ' The viewer receives the parameter values that PrepareParameter checked and converted.
        CrystalReportViewer1.ParameterFieldInfo = crParameterFieldDefinitions
        CrystalReportViewer1.ReportSource = activeReport
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies myConnectionInfo to every table in the report. For tables whose name contains "proc"
    ''' (in any case), Location gains a prefix: with database "shop", a table at "getSales_proc"
    ''' moves to "shop.dbo.getSales_proc".
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)
        Dim myTables As Tables = myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 Then
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If

            ' ServerName and DatabaseName are also written directly onto each table's own
            ' LogOnInfo after ApplyLogOnInfo.
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next
    End Sub

    ''' <summary>
    ''' Builds a ConnectionInfo that allows a custom connection, using a fixed server name together
    ''' with the database, user and password from application settings.
    ''' </summary>
    Private Function PrepareReportConnection() As ConnectionInfo

        Dim connectionInfo As CrystalDecisions.Shared.ConnectionInfo = New CrystalDecisions.Shared.ConnectionInfo
        connectionInfo.AllowCustomConnection = True
        connectionInfo.ServerName = "MySQL ODBC"
        connectionInfo.DatabaseName = My.Settings.mysqlDB
        connectionInfo.UserID = My.Settings.mysqlUser
        connectionInfo.Password = My.Settings.mysqlPassword

        Return connectionInfo
    End Function
End Class
