' Shows a Crystal report with user-entered parameters. A parameter list for every report is parsed
' from an XML resource. Only the rows for the chosen report ID go into paramTable, with the
' defaults copied to defaultTable. On View, each table is pointed at the configured database, and
' the entered values are validated and converted by pattern. The converted values are then handed
' to the viewer. Callers must supply the ReportDocument through initReport; without it, View does
' nothing.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Xml

Public Class reportViewer
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' Holds one entry per REPORT element of the resource, for every report; fillToTable filters it
    ''' by selectedReport.
    ''' </summary>
    Dim reportList As New List(Of report)
    ''' <summary>
    ''' The report ID used to pick rows from reportList; both initial and initReport overwrite it.
    ''' </summary>
    Dim selectedReport As String = ""
    ''' <summary>
    ''' Set only by initReport; btnView_Click exits while it is Nothing.
    ''' </summary>
    Dim activeReport As ReportDocument

    ''' <summary>
    ''' Rebuilds reportList from the resource on each call, then fills the tables for reportID.
    ''' </summary>
    Public Sub initial(ByVal reportID As String)
        reportList.Clear()
        Dim XMLds As New DataSet
        Dim textR As TextReader = New StringReader(My.Resources.report_parameter)
        Dim xmlReader As XmlReader = New XmlTextReader(textR)
        ' A REPORT start tag replaces this instance, so the child elements of each REPORT fill a
        ' fresh object.
        Dim oneReport As New report

        xmlReader.MoveToContent()
        While (xmlReader.Read)
            If xmlReader.NodeType = XmlNodeType.Element Then
                Select Case xmlReader.Name
                    Case "REPORT"
                        oneReport = New report
                    Case "REPORT_ID"
                        ' Read moves onto the node after the start tag, so Value is that node's
                        ' text, e.g. "3" for <PARAM_NO>3</PARAM_NO>.
                        xmlReader.Read()
                        oneReport.reportID = xmlReader.Value
                    Case "PARAM_ID"
                        xmlReader.Read()
                        oneReport.paramID = xmlReader.Value
                    Case "PARAM_NAME"
                        xmlReader.Read()
                        oneReport.paramName = xmlReader.Value
                    Case "PARAM_DESC"
                        xmlReader.Read()
                        oneReport.paramDesc = xmlReader.Value
                    Case "PARAM_NO"
                        xmlReader.Read()
                        oneReport.paramNo = xmlReader.Value
                    Case "REQUIRE_VALID"
                        xmlReader.Read()
                        oneReport.requireValid = xmlReader.Value
                    Case "CAL_PATTERN"
                        xmlReader.Read()
                        oneReport.calPattern = xmlReader.Value
                    Case "DEFAULT"
                        xmlReader.Read()
                        oneReport.defaultValue = xmlReader.Value
                    Case "RANGE_VALID_FROM"
                        xmlReader.Read()
                        oneReport.rangeValidFrom = xmlReader.Value
                    Case "RANGE_VALID_TO"
                        xmlReader.Read()
                        oneReport.rangeValidTo = xmlReader.Value
                End Select
            Else
                If xmlReader.NodeType = XmlNodeType.EndElement Then
                    If xmlReader.Name = "REPORT" Then
                        ' The object is added only at the REPORT end tag, after all its child
                        ' elements have been read.
                        reportList.Add(oneReport)
                    End If
                End If
            End If
        End While
        selectedReport = reportID
        fillToTable()

    End Sub

    ''' <summary>
    ''' Clears both tables, then adds the trimmed rows of the selected report in PARAM_NO order. Row
    ''' i of paramTable and row i of defaultTable describe the same parameter; btnClear_Click relies
    ''' on that.
    ''' </summary>
    Private Sub fillToTable()
        paramTable.Clear()
        Dim drs() As DataRow
        ' The clone has paramTable's columns but no rows, so it can stage the unsorted rows before
        ' sorting.
        Dim newTable As DataTable = paramTable.Clone
        newTable.Clear()
        defaultTable.Clear()

        For Each e As report In reportList
            If e.reportID = selectedReport Then
                Dim drReportParameter As DataRow = newTable.NewRow
                drReportParameter("REPORT_ID") = e.reportID.Trim
                drReportParameter("PARAM_ID") = e.paramID.Trim
                drReportParameter("PARAM_NAME") = e.paramName.Trim
                drReportParameter("PARAM_DESC") = e.paramDesc.Trim
                drReportParameter("PARAM_NO") = e.paramNo.Trim
                drReportParameter("REQUIRE_VALID") = e.requireValid.Trim
                drReportParameter("CAL_PATTERN") = e.calPattern.Trim
                drReportParameter("DEFAULT") = e.defaultValue.Trim
                drReportParameter("RANGE_VALID_FROM") = e.rangeValidFrom.Trim
                drReportParameter("RANGE_VALID_TO") = e.rangeValidTo.Trim
                newTable.Rows.Add(drReportParameter)
            End If
        Next

        ' Selects every row sorted by PARAM_NO; the sort follows that column's data type in
        ' paramTable.
        drs = newTable.Select("", "PARAM_NO")
        If drs.Length > 0 Then
            For i As Integer = 0 To drs.Length - 1
                Dim drp As DataRow = paramTable.NewRow
                drp("REPORT_ID") = drs(i)("REPORT_ID")
                drp("PARAM_ID") = drs(i)("PARAM_ID")
                drp("PARAM_NAME") = drs(i)("PARAM_NAME")
                drp("PARAM_DESC") = drs(i)("PARAM_DESC")
                drp("PARAM_NO") = drs(i)("PARAM_NO")
                drp("REQUIRE_VALID") = drs(i)("REQUIRE_VALID")
                drp("CAL_PATTERN") = drs(i)("CAL_PATTERN")
                drp("DEFAULT") = drs(i)("DEFAULT")
                drp("RANGE_VALID_FROM") = drs(i)("RANGE_VALID_FROM")
                drp("RANGE_VALID_TO") = drs(i)("RANGE_VALID_TO")
                paramTable.Rows.Add(drp)

                ' Keeps each parameter's initial DEFAULT aside, because the user edits the DEFAULT
                ' column of paramTable.
                Dim drd As DataRow = defaultTable.NewRow
                drd("PARAM_NO") = drs(i)("PARAM_NO")

                drd("DEFAULT") = drs(i)("DEFAULT")
                defaultTable.Rows.Add(drd)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Only stores the document and name; it does not call fillToTable.
    ''' </summary>
    Public Sub initReport(ByVal reportFile As ReportDocument, ByVal reportName As String)

        activeReport = reportFile
        selectedReport = reportName

    End Sub
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        If activeReport Is Nothing Then
            Exit Sub
        End If
        Dim msg As String = String.Empty
        Me.Cursor = Cursors.WaitCursor

        ' Logon info is applied before VerifyDatabase so the check runs against the configured
        ' server.
        SetDBLogonForReport(PrepareReportConnection, activeReport)
        activeReport.VerifyDatabase()
        Dim ParameterFields As ParameterFields = PrepareParameter(msg)
        ' A non-empty message means validation stopped at that parameter, so the report is not
        ' shown.
        If msg <> "" Then
            Me.Cursor = Cursors.Default
            MsgBox(msg)
            Exit Sub
        End If
        CrystalReportViewer1.ParameterFieldInfo = ParameterFields
        CrystalReportViewer1.ReportSource = activeReport
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gives every table in the report the same connection. A table whose name contains "proc" in
    ''' any letter case gets its location qualified. For example, database "Db1" and location
    ''' "procA" become "Db1.dbo.procA".
    ''' </summary>
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As _
                          ConnectionInfo, _
                          ByVal myReportDocument As ReportDocument)

        Dim myTables As Tables = myReportDocument.Database.Tables
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
            Dim myTableLogonInfo As TableLogOnInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 Then
                myTable.Location =
                    myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next myTable

    End Sub

    ''' <summary>
    ''' Chooses SQL Server credentials when the selectedServer setting equals "SQL Server". Any
    ''' other value uses the server name "MySQL ODBC" with the mysql settings, and then Type is left
    ''' unset.
    ''' </summary>
    Private Function PrepareReportConnection() As CrystalDecisions.Shared.ConnectionInfo
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo
        myConnectionInfo.AllowCustomConnection = True
        If My.Settings.selectedServer = "SQL Server" Then
            myConnectionInfo.ServerName = My.Settings.sqlServer
            myConnectionInfo.DatabaseName = My.Settings.sqlDB
            myConnectionInfo.UserID = My.Settings.sqlUser
            myConnectionInfo.Password = My.Settings.sqlPassword
            myConnectionInfo.Type = ConnectionInfoType.SQL

        Else
            myConnectionInfo.ServerName = "MySQL ODBC"
            myConnectionInfo.DatabaseName = My.Settings.mysqlDB
            myConnectionInfo.UserID = My.Settings.mysqlUser
            myConnectionInfo.Password = My.Settings.mysqlPassword
        End If
        Return myConnectionInfo

    End Function
    ''' <summary>
    ''' Walks paramTable in row order and builds one field per row. The first failure sets ReturnMsg
    ''' and returns Nothing, so later rows are not checked. The arrays have indices 0 to 20, which
    ''' covers 21 rows.
    ''' </summary>
    Private Function PrepareParameter(ByRef ReturnMsg As String) As ParameterFields

        Dim myParameterFields As New ParameterFields
        Dim myParameterField(20) As ParameterField
        Dim myParameterValues(20) As ParameterDiscreteValue
        Dim pattern As String, fieldID As String, fieldValue As String
        Dim count As Integer = 0
        For i = 0 To paramTable.Rows.Count - 1
            fieldID = paramTable.Rows(i)("PARAM_ID").ToString
            fieldValue = paramTable.Rows(i)("DEFAULT").ToString
            pattern = paramTable.Rows(i)("CAL_PATTERN").ToString

            Dim tempValue As String = fieldValue
            myParameterField(i) = New ParameterField
            myParameterField(i).ParameterFieldName = fieldID
            myParameterValues(i) = New ParameterDiscreteValue
            ' A row with Require_Valid "1" and a blank or space-only value stops the build with a
            ' message naming the parameter.
            If paramTable.Rows(i)("Require_Valid").ToString = "1" And fieldValue.Trim = "" Then
                ReturnMsg = "ต้องกรอกพารามิเตอร์  " & paramTable.Rows(i)("PARAM_NAME").ToString
                Return Nothing
            End If

            If pattern = "Date" Then
                ' The pattern is not anchored, so IsMatch succeeds when any part of the text fits.
                ' For "5/3/2023", the day is "5", the month "3" and the year "2023"; "05/03/23"
                ' also matches.
                Dim D As New System.Text.RegularExpressions.Regex _
                ("([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]")
                If fieldValue <> "" Then
                    If D.IsMatch(fieldValue) Then
                        ' The value must pass the regex and then g.checkDate; only then is it
                        ' replaced by g.dateConvert's result.
                        If g.checkDate(fieldValue) Then
                            tempValue = g.dateConvert(fieldValue)
                        Else
                            ReturnMsg = "ค่า วันเดือนปี ในพารามิเตอร์ " _
                            & paramTable.Rows(i)("PARAM_NAME").ToString() _
                            & " ที่ระบุไม่สามารถใช้ได้"
                            Return Nothing
                        End If
                    Else
                        ReturnMsg = "กรุณากรอกค่าในพารามิเตอร์ " _
                        & paramTable.Rows(i)("PARAM_NAME").ToString() _
                        & " ในรูปแบบ dd/mm/yyyy เท่านั้น"
                        Return Nothing
                    End If

                End If


            ElseIf pattern = "Number" Then

                Dim D As New System.Text.RegularExpressions.Regex("^[0-9]+$")
                Dim iValue As Integer
                If fieldValue <> "" Then
                    ' The regex rejects signs, spaces and decimals, and TryParse rejects digit
                    ' strings beyond Integer range. For example, "007" passes as "7".
                    If D.IsMatch(fieldValue) AndAlso Integer.TryParse(fieldValue, iValue) Then
                        tempValue = iValue.ToString.Trim

                    Else
                        ReturnMsg = "กรุณากรอกค่า " _
                        & paramTable.Rows(i)("PARAM_NAME").ToString() _
                        & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf pattern = "Currency" Then

                Dim D As New System.Text.RegularExpressions.Regex("\d+(\.\d{3})")
                If fieldValue <> "" Then
                    ' The value is formatted with "n3", which uses the current culture. For
                    ' "1234.5" with "," grouping and "." decimals this gives "1,234.500", which
                    ' the regex matches and which is passed on. If the culture's decimal separator
                    ' is not ".", the regex does not match and the entry is rejected.
                    If IsNumeric(fieldValue) AndAlso D.IsMatch(CDbl(fieldValue).ToString("n3")) Then
                        tempValue = CDbl(fieldValue).ToString("n3")
                    Else
                        ReturnMsg = "กรุณากรอกค่า " _
                        & paramTable.Rows(i)("PARAM_NAME").ToString() _
                        & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If

            ElseIf pattern = "Text" Then
                ' Text values are trimmed; values with any other pattern are passed on unchanged.
                tempValue = fieldValue.Trim

            End If
            ' The range is checked only for Number and Currency, and only when at least one bound
            ' is filled in. It is tested on the entry without thousands separators, and an empty
            ' bound is not checked.
            If Not (paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim = "" And paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim = "") Then
                If pattern = "Number" Or pattern = "Currency" Then
                    ' Val reads the leading number only, so "1,500.25" is compared as 1500.25.
                    ' With bounds 1 and 100, an entry of "150" fails because it is above the upper
                    ' bound.
                    If (paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim <> "" AndAlso Val(fieldValue.Replace(",", "")) < Val(paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim)) Or
                    (paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim <> "" AndAlso Val(fieldValue.Replace(",", "")) > Val(paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim)) Then
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i)("PARAM_NAME").ToString() _
                        & " ให้อยู่ในช่วงที่กำหนดคือ ตั้งแต่ " _
                        & paramTable.Rows(i)("RANGE_VALID_FROM").ToString.Trim _
                        & " ถึง " & paramTable.Rows(i)("RANGE_VALID_TO").ToString.Trim
                        Return Nothing
                    End If
                End If
            End If
            ' Every row that passes gets one discrete string value, even an optional one left
            ' blank.
            myParameterValues(i).Value = tempValue
            myParameterField(i).CurrentValues.Add(myParameterValues(i))
            myParameterFields.Add(myParameterField(i))

        Next

        Return myParameterFields

    End Function

    ''' <summary>
    ''' Puts each DEFAULT back to the value saved by fillToTable, matching the two tables by row
    ''' position.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If paramTable.Rows.Count > 0 Then
            For i = 0 To paramTable.Rows.Count - 1
                paramTable.Rows(i)("DEFAULT") = defaultTable.Rows(i)("DEFAULT").ToString.Trim
            Next
        End If
    End Sub
End Class
