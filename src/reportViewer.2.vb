' A parameter form for Crystal Reports. initial reads every parameter definition from the embedded
' report_parameter XML resource and keeps the ones for the chosen report in paramTable, sorted by
' PARAM_NO, with a copy of their defaults in defaultTable. initReport supplies the ReportDocument
' to show. btnView_Click then points each report table at the database named in the settings,
' checks and converts each DEFAULT value according to its CAL_PATTERN and range, and passes the
' result to the viewer. btnClear_Click puts the saved defaults back into paramTable.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class reportViewer
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' Holds one report entry per REPORT element in the resource, for every report, so each entry
    ''' describes one parameter of one report.
    ''' </summary>
    Dim reportList As New List(Of report)
    ''' <summary>
    ''' Report ID used by fillToTable to pick which entries go into paramTable.
    ''' </summary>
    Dim selectedReport As String = ""
    ''' <summary>
    ''' The document shown by btnView_Click; it stays Nothing until initReport is called, and until
    ''' then the button does nothing.
    ''' </summary>
    Dim activeReport As ReportDocument
    ''' <summary>
    ''' Rebuilds reportList from the resource on every call, so calling it again gives the same list
    ''' rather than a longer one.
    ''' </summary>
    Public Sub initial(ByVal reportID As String)
        reportList.Clear()
        Dim ds As New DataSet

        Dim nodes As TextReader = New StringReader(My.Resources.report_parameter)
        Dim rdr As XmlReader = New XmlTextReader(nodes)
        ' A REPORT start tag replaces this object, so fields read before the first REPORT go into
        ' an instance that is never added.
        Dim oneReport As New report()
        rdr.MoveToContent()
        Do While rdr.Read()
            Select Case rdr.NodeType
                Case XmlNodeType.Element
                    Dim Current_node As String = rdr.Name
                    Select Case Current_node
                        Case "REPORT"
                            oneReport = New report()
                        Case "REPORT_ID"
                            ' Moves onto the element's text node so that Value returns the
                            ' element's content.
                            rdr.Read()
                            oneReport.reportID = rdr.Value
                        Case "PARAM_ID"
                            rdr.Read()
                            oneReport.paramID = rdr.Value
                        Case "PARAM_NAME"
                            rdr.Read()
                            oneReport.paramName = rdr.Value
                        Case "PARAM_DESC"
                            rdr.Read()
                            oneReport.paramDesc = rdr.Value
                        Case "PARAM_NO"
                            rdr.Read()
                            oneReport.paramNo = rdr.Value
                        Case "REQUIRE_VALID"
                            rdr.Read()
                            oneReport.requireValid = rdr.Value
                        Case "CAL_PATTERN"
                            rdr.Read()
                            oneReport.calPattern = rdr.Value
                        Case "DEFAULT"
                            rdr.Read()
                            oneReport.defaultValue = rdr.Value
                        Case "RANGE_VALID_FROM"
                            rdr.Read()
                            oneReport.rangeValidFrom = rdr.Value
                        Case "RANGE_VALID_TO"
                            rdr.Read()
                            oneReport.rangeValidTo = rdr.Value
                    End Select
                Case XmlNodeType.EndElement
                    If rdr.Name = "REPORT" Then
                        ' The entry is stored only when its closing REPORT tag is reached, after
                        ' all of its child values have been read.
                        reportList.Add(oneReport)
                    End If
            End Select
        Loop
        selectedReport = reportID
        ' Filling the tables needs selectedReport, so it must be set first.
        fillToTable()
    End Sub
    Private Sub fillToTable()
        paramTable.Clear()
        Dim rows As DataRow() = Nothing
        ' The rows are collected in a clone of paramTable first, so the Select call below can sort
        ' them before they are copied in.
        Dim tmpTable As DataTable = paramTable.Clone
        tmpTable.Clear()
        defaultTable.Clear()
        Dim oneRow As DataRow
        Dim defaultRow As DataRow
        For Each item As report In reportList
            If item.reportID = selectedReport Then
                oneRow = tmpTable.NewRow
                oneRow("REPORT_ID") = item.reportID.Trim
                oneRow("PARAM_ID") = item.paramID.Trim
                oneRow("PARAM_NAME") = item.paramName.Trim
                oneRow("PARAM_DESC") = item.paramDesc.Trim
                oneRow("PARAM_NO") = item.paramNo.Trim
                oneRow("REQUIRE_VALID") = item.requireValid.Trim
                oneRow("CAL_PATTERN") = item.calPattern.Trim
                oneRow("DEFAULT") = item.defaultValue.Trim
                oneRow("RANGE_VALID_FROM") = item.rangeValidFrom.Trim
                oneRow("RANGE_VALID_TO") = item.rangeValidTo.Trim
                tmpTable.Rows.Add(oneRow)
            End If
        Next
        ' An empty filter keeps every row. The rows are ordered by PARAM_NO, using the comparison
        ' of that column's data type.
        rows = tmpTable.Select("", "PARAM_NO")
        If rows.Length > 0 Then
            Dim i As Integer
            For i = 0 To rows.Length - 1
                oneRow = paramTable.NewRow
                oneRow("REPORT_ID") = rows(i).Item("REPORT_ID")
                oneRow("PARAM_ID") = rows(i).Item("PARAM_ID")
                oneRow("PARAM_NAME") = rows(i).Item("PARAM_NAME")
                oneRow("PARAM_DESC") = rows(i).Item("PARAM_DESC")
                oneRow("PARAM_NO") = rows(i).Item("PARAM_NO")
                oneRow("REQUIRE_VALID") = rows(i).Item("REQUIRE_VALID")
                oneRow("CAL_PATTERN") = rows(i).Item("CAL_PATTERN")
                oneRow("DEFAULT") = rows(i).Item("DEFAULT")
                oneRow("RANGE_VALID_FROM") = rows(i).Item("RANGE_VALID_FROM")
                oneRow("RANGE_VALID_TO") = rows(i).Item("RANGE_VALID_TO")
                paramTable.Rows.Add(oneRow)

                ' defaultTable gets rows in the same order as paramTable, so btnClear_Click can
                ' match them by index.
                defaultRow = defaultTable.NewRow
                defaultRow("PARAM_NO") = rows(i).Item("PARAM_NO")
                defaultRow("DEFAULT") = rows(i).Item("DEFAULT")
                defaultTable.Rows.Add(defaultRow)
            Next
        End If

    End Sub
    Public Sub initReport(ByVal reportFile As ReportDocument, ByVal reportName As String)

        ' Only the document and ID are stored. paramTable is not rebuilt here, so the parameters
        ' shown are still the ones from the last call to initial.
        activeReport = reportFile
        selectedReport = reportName
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        If activeReport Is Nothing Then Exit Sub

        Dim ReturnMsg As String = String.Empty

        Me.Cursor = Cursors.WaitCursor
        ' Connection details must be applied before VerifyDatabase and before the viewer gets the
        ' report source.
        SetDBLogonForReport(PrepareReportConnection, activeReport)
        activeReport.VerifyDatabase()

        Dim ParamField As CrystalDecisions.Shared.ParameterFields
        ParamField = PrepareParameter(ReturnMsg)
        ' Any message from PrepareParameter means a value failed a check. The viewer keeps its
        ' earlier report and parameters.
        If ReturnMsg <> "" Then
            Me.Cursor = Cursors.Default
            MsgBox(ReturnMsg)
            Exit Sub
        Else
            CrystalReportViewer1.ParameterFieldInfo = ParamField
            CrystalReportViewer1.ReportSource = activeReport
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SetDBLogonForReport( _
    ByVal myConnectionInfo As CrystalDecisions.Shared.ConnectionInfo, _
    ByVal myReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument)

        Dim myTable As CrystalDecisions.CrystalReports.Engine.Table
        Dim myTableLogonInfo As CrystalDecisions.Shared.TableLogOnInfo

        ' Every table in the report gets the same connection, whichever server is selected.
        For Each myTable In myReportDocument.Database.Tables
            myTableLogonInfo = myTable.LogOnInfo
            myTableLogonInfo.ConnectionInfo = myConnectionInfo
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            ' Tables with "proc" anywhere in the name get the database and "dbo" prefix. For
            ' example, Location "procSales" with database "acct" becomes "acct.dbo.procSales". The
            ' StartsWith test stops a second prefix from being added when the button is clicked
            ' again.
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 AndAlso Not myTable.Location.StartsWith(myConnectionInfo.DatabaseName & ".dbo.", StringComparison.OrdinalIgnoreCase) Then          '//Required for Stored Procedures
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If

            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName


        Next myTable
    End Sub
    Private Function PrepareReportConnection() As CrystalDecisions.Shared.ConnectionInfo
        Dim myConnectionInfo As New CrystalDecisions.Shared.ConnectionInfo()
        myConnectionInfo.AllowCustomConnection = True
        ' Only the exact text "SQL Server" chooses the SQL settings and sets Type. Any other value
        ' uses the MySQL settings with a fixed server name and leaves Type unchanged.
        If My.Settings.selectedServer = "SQL Server" Then

            myConnectionInfo.ServerName = My.Settings.sqlServer
            myConnectionInfo.DatabaseName = My.Settings.sqlDB
            myConnectionInfo.UserID = My.Settings.sqlUser
            myConnectionInfo.Password = My.Settings.sqlPassword
            myConnectionInfo.Type = CrystalDecisions.Shared.ConnectionInfoType.SQL
        Else
            myConnectionInfo.ServerName = "MySQL ODBC"
            myConnectionInfo.DatabaseName = My.Settings.mysqlDB
            myConnectionInfo.UserID = My.Settings.mysqlUser
            myConnectionInfo.Password = My.Settings.mysqlPassword


        End If

        Return myConnectionInfo
    End Function
    ''' <summary>
    ''' Checks the rows in paramTable order. The first failure puts the message in ReturnMsg and
    ''' returns Nothing, so no parameters are sent. Each parameter that passes gets one discrete
    ''' value, taken from its DEFAULT column after conversion.
    ''' </summary>
    Private Function PrepareParameter(ByRef ReturnMsg As String) As CrystalDecisions.Shared.ParameterFields

        Dim ParamField As CrystalDecisions.Shared.ParameterFields
        ParamField = New CrystalDecisions.Shared.ParameterFields()
        ' These arrays hold one index for every parameter row.
        Dim prf(paramTable.Rows.Count) As CrystalDecisions.Shared.ParameterField
        Dim prv(paramTable.Rows.Count) As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim chk As Integer = 0
        Dim itm As Integer

        For itm = 0 To paramTable.Rows.Count - 1
            Dim tmpPID As String
            Dim tmpValue As String
            Dim tmpCalPattern As String
            Dim ReturnValue As String

            tmpPID = paramTable.Rows(itm)("PARAM_ID").ToString
            tmpValue = paramTable.Rows(itm)("DEFAULT").ToString
            tmpCalPattern = paramTable.Rows(itm)("CAL_PATTERN").ToString
            ' The raw value is sent unchanged unless a pattern below converts it; for example, a
            ' blank value is sent as blank.
            ReturnValue = tmpValue


            prf(itm) = New CrystalDecisions.Shared.ParameterField()
            prf(itm).ParameterFieldName = tmpPID
            prv(itm) = New CrystalDecisions.Shared.ParameterDiscreteValue()


            ' A required parameter fails only when it is blank after trimming. A blank optional
            ' value skips all the pattern checks below.
            If paramTable.Rows(itm)("Require_Valid").ToString = "1" And tmpValue.Trim = "" Then
                ReturnMsg = "ต้องกรอกพารามิเตอร์  " & paramTable.Rows(itm)("PARAM_NAME").ToString
                Return Nothing
            End If

            Dim r As Regex
            If tmpCalPattern = "Date" Then
                ' The pattern has no anchors, so it only needs to find a day/month/year part
                ' somewhere in the value. g.checkDate decides if the value can be used, and
                ' g.dateConvert gives the value that is sent.
                r = New Regex("([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]")
                If tmpValue <> "" Then
                    If r.IsMatch(tmpValue) Then
                        If g.checkDate(tmpValue) Then
                            ReturnValue = g.dateConvert(tmpValue)
                        Else
                            ReturnMsg = "ค่า วันเดือนปี ในพารามิเตอร์ " & paramTable.Rows(itm)("PARAM_NAME").ToString & " ที่ระบุไม่สามารถใช้ได้"
                            Return Nothing
                        End If
                    Else
                        ReturnMsg = "กรุณากรอกค่าในพารามิเตอร์ " & paramTable.Rows(itm)("PARAM_NAME").ToString & " ในรูปแบบ dd/mm/yyyy เท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf tmpCalPattern = "Number" Then
                r = New Regex("^\s*[0-9]+(\.[0-9]+)?\s*$")
                If tmpValue <> "" Then
                    If r.IsMatch(tmpValue) Then
                        ' The regex accepts decimals, but CInt rounds to a whole number using
                        ' banker's rounding: "12.5" becomes "12" and "13.5" becomes "14".
                        ReturnValue = CInt(tmpValue).ToString.Trim
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(itm)("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf tmpCalPattern = "Currency" Then
                r = New Regex("\d+(\.\d{3})")
                If tmpValue <> "" Then
                    Dim amount As Double
                    ' The parsed amount is formatted with three decimals using the current
                    ' culture's separators. For example, 1234.5 becomes "1,234.500" under en-US,
                    ' and the regex finds "234.500" inside it. The formatted text, separators
                    ' included, is the value sent.
                    If Double.TryParse(tmpValue, amount) AndAlso r.IsMatch(amount.ToString("n3")) Then
                        ReturnValue = amount.ToString("n3")
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(itm)("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf tmpCalPattern = "Text" Then
                ReturnValue = tmpValue.Trim
            End If

            ' The range check runs only for Number and Currency, and only when at least one bound
            ' is set. A blank bound is not checked, and a blank value counts as 0.
            If Not (paramTable.Rows(itm)("RANGE_VALID_FROM").ToString.Trim = "" And paramTable.Rows(itm)("RANGE_VALID_TO").ToString.Trim = "") AndAlso (tmpCalPattern = "Number" Or tmpCalPattern = "Currency") Then
                Dim numValue As Double
                ' The bounds are checked against the raw value, not the converted one. A value
                ' that fails to parse counts as 0.
                Double.TryParse(tmpValue, numValue)
                ' Each bound is used only if it is set. For example, with RANGE_VALID_FROM "10",
                ' an empty RANGE_VALID_TO and the value "5", the check fails because 5 < 10.
                If ((paramTable.Rows(itm)("RANGE_VALID_FROM").ToString.Trim <> "" AndAlso numValue < Val(paramTable.Rows(itm)("RANGE_VALID_FROM").ToString.Trim)) OrElse (paramTable.Rows(itm)("RANGE_VALID_TO").ToString.Trim <> "" AndAlso numValue > Val(paramTable.Rows(itm)("RANGE_VALID_TO").ToString.Trim))) Then
                    ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(itm)("PARAM_NAME").ToString & " ให้อยู่ในช่วงที่กำหนดคือ ตั้งแต่ " & paramTable.Rows(itm)("RANGE_VALID_FROM").ToString.Trim & " ถึง " & paramTable.Rows(itm)("RANGE_VALID_TO").ToString.Trim
                    Return Nothing
                End If

            End If
            prv(itm).Value = ReturnValue
            prf(itm).CurrentValues.Add(prv(itm))
            ParamField.Add(prf(itm))

        Next

        Return ParamField

    End Function

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Restores each row's DEFAULT by index from defaultTable; this depends on both tables
        ' being filled together by fillToTable.
        If paramTable.Rows.Count > 0 Then
            Dim itm As Integer
            For itm = 0 To paramTable.Rows.Count - 1
                paramTable.Rows(itm).Item("DEFAULT") = defaultTable.Rows(itm).Item("DEFAULT").ToString.Trim
            Next
        End If


    End Sub

End Class
