' Shows a Crystal report whose rows come from a MySQL query, after the user fills in and checks
' the report's parameters on screen. initReport supplies the report document. initial then loads
' every parameter definition from the embedded XML resource, keeps the rows for the chosen report
' ID in paramTable with a copy of their defaults in defaultTable, and stores the SQL text and the
' table to fill. When View is pressed, PrepareParameter validates and converts each value, and
' btnView_Click binds those values as MySQL parameters, fills the table and hands both table and
' parameters to the viewer. Clear puts the saved defaults back.
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.IO
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Text.RegularExpressions

Public Class reportViewerForMySQL
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' Gets its connection string in initial and is opened and closed around each query in
    ''' btnView_Click.
    ''' </summary>
    Dim mysqlconn As New MySqlConnection
    ''' <summary>
    ''' Holds one entry per REPORT element of the XML, which is one parameter definition each. It is
    ''' rebuilt on every call to initial.
    ''' </summary>
    Dim reportList As New List(Of report)
    ''' <summary>
    ''' Report ID that fillToTable uses to pick rows. initial overwrites the name given to
    ''' initReport, so the value comes from whichever of the two ran last.
    ''' </summary>
    Dim selectedReport As String = ""
    ''' <summary>
    ''' Must be set by initReport before View does anything; btnView_Click exits silently while it
    ''' is Nothing.
    ''' </summary>
    Dim activeReport As ReportDocument
    Dim _sqlCmd As String = ""
    ''' <summary>
    ''' Table supplied by the caller; btnView_Click clears and refills this same table, then binds
    ''' it to the report.
    ''' </summary>
    Dim SelectedDataTable As DataTable

    'ประกาศกันแถมสำหรับ MySQL
    Public Sub initReport(ByVal reportFile As ReportDocument, ByVal reportName As String)
        ' Only stores references and does no report work until View is pressed.
        activeReport = reportFile
        selectedReport = reportName
    End Sub

    ''' <summary>
    ''' Must run before View, because it sets the connection string, the SQL text and the target
    ''' table that btnView_Click uses.
    ''' </summary>
    Public Sub initial(ByVal reportID As String, ByVal sqlCmd As String, ByVal inputDataTable As DataTable)

        SelectedDataTable = inputDataTable

        'กำหนด connection string
        mysqlconn.ConnectionString = d.getSqlConnectionString

        ' Clearing the list keeps repeated calls from adding the same definitions again.
        reportList.Clear()

        'อ่าน xml
        Dim tempDS As New DataSet
        ' The XML is an embedded string resource and is read once, forward only.
        Dim reader As TextReader = New StringReader(My.Resources.report_parameter)
        Dim xmlR As XmlReader = New XmlTextReader(reader)

        Dim r As New report
        xmlR.MoveToContent()
        ' Each element's text is taken by reading one node further, to its text child. An entry is
        ' added only when its closing REPORT tag is reached, so values outside a REPORT element
        ' never form an entry of their own.
        While (xmlR.Read())
            If xmlR.NodeType = XmlNodeType.Element Then
                Select Case xmlR.Name
                    Case "REPORT"
                        ' A new object for each REPORT keeps the list entries separate, since the
                        ' previous object is already in reportList.
                        r = New report
                    Case "REPORT_ID"
                        xmlR.Read()
                        r.reportID = xmlR.Value
                    Case "PARAM_ID"
                        xmlR.Read()
                        r.paramID = xmlR.Value

                    Case "PARAM_NAME"
                        xmlR.Read()
                        r.paramName = xmlR.Value
                    Case "PARAM_DESC"
                        xmlR.Read()
                        r.paramDesc = xmlR.Value
                    Case "PARAM_NO"
                        xmlR.Read()
                        r.paramNo = xmlR.Value
                    Case "REQUIRE_VALID"
                        xmlR.Read()
                        r.requireValid = xmlR.Value
                    Case "CAL_PATTERN"
                        xmlR.Read()
                        r.calPattern = xmlR.Value
                    Case "DEFAULT"
                        xmlR.Read()
                        r.defaultValue = xmlR.Value
                    Case "RANGE_VALID_FROM"
                        xmlR.Read()
                        r.rangeValidFrom = xmlR.Value
                    Case "RANGE_VALID_TO"
                        xmlR.Read()
                        r.rangeValidTo = xmlR.Value
                End Select
            ElseIf xmlR.NodeType = XmlNodeType.EndElement Then
                If xmlR.Name = "REPORT" Then
                    reportList.Add(r)
                End If
            End If
        End While

        selectedReport = reportID

        ' fillToTable filters on selectedReport, so the ID must be stored first.
        fillToTable()

        'กำหนดคำสั่ง sql
        _sqlCmd = sqlCmd

    End Sub

    'ชื่อ แลัดึง parameters มาจากไฟล์ XML นำถ่ายทำ dataset แล้ว mark parameters ในหน้าจอ
    Private Sub fillToTable()
        paramTable.Clear()

        Dim selectedParam() As DataRow
        Dim tmpTable As DataTable

        ' The clone has paramTable's columns but no rows and serves as a staging table, so the
        ' matching rows can be sorted before they are copied.
        tmpTable = paramTable.Clone
        tmpTable.Clear()
        defaultTable.Clear()
        For Each r As report In reportList
            If r.reportID = selectedReport Then
                Dim stRow As DataRow
                stRow = tmpTable.NewRow
                stRow.Item("REPORT_ID") = r.reportID.Trim
                stRow.Item("PARAM_ID") = r.paramID.Trim
                stRow.Item("PARAM_NAME") = r.paramName.Trim
                stRow.Item("PARAM_DESC") = r.paramDesc.Trim
                stRow.Item("PARAM_NO") = r.paramNo.Trim
                stRow.Item("REQUIRE_VALID") = r.requireValid.Trim
                stRow.Item("CAL_PATTERN") = r.calPattern.Trim
                stRow.Item("DEFAULT") = r.defaultValue.Trim
                stRow.Item("RANGE_VALID_FROM") = r.rangeValidFrom.Trim
                stRow.Item("RANGE_VALID_TO") = r.rangeValidTo.Trim
                tmpTable.Rows.Add(stRow)
            End If
        Next
        ' An empty filter returns all rows, ordered by PARAM_NO as that column's type in the
        ' schema compares it. This order fixes how parameters appear and the order in which they
        ' reach the report and the query.
        selectedParam = tmpTable.Select("", "PARAM_NO")
        ' With no parameters for the ID, both tables stay empty, PrepareParameter returns an empty
        ' set and the query runs with no parameters bound.
        If selectedParam.Length > 0 Then
            Dim tmpRow As DataRow
            Dim defaultRow As DataRow

            For i As Integer = 0 To selectedParam.Length - 1
                tmpRow = paramTable.NewRow
                tmpRow.Item("REPORT_ID") = selectedParam(i).Item("REPORT_ID")
                tmpRow.Item("PARAM_ID") = selectedParam(i).Item("PARAM_ID")
                tmpRow.Item("PARAM_NAME") = selectedParam(i).Item("PARAM_NAME")
                tmpRow.Item("PARAM_DESC") = selectedParam(i).Item("PARAM_DESC")
                tmpRow.Item("PARAM_NO") = selectedParam(i).Item("PARAM_NO")
                tmpRow.Item("REQUIRE_VALID") = selectedParam(i).Item("REQUIRE_VALID")
                tmpRow.Item("CAL_PATTERN") = selectedParam(i).Item("CAL_PATTERN")
                tmpRow.Item("DEFAULT") = selectedParam(i).Item("DEFAULT")
                tmpRow.Item("RANGE_VALID_FROM") = selectedParam(i).Item("RANGE_VALID_FROM")
                tmpRow.Item("RANGE_VALID_TO") = selectedParam(i).Item("RANGE_VALID_TO")
                paramTable.Rows.Add(tmpRow)

                ' Row i of defaultTable keeps the original default of paramTable row i.
                ' btnClear_Click depends on both tables keeping the same order and count.
                defaultRow = defaultTable.NewRow
                defaultRow.Item("PARAM_NO") = selectedParam(i).Item("PARAM_NO")
                defaultRow.Item("DEFAULT") = selectedParam(i).Item("DEFAULT")
                defaultTable.Rows.Add(defaultRow)
            Next
        End If
    End Sub

    ''' <summary>
    ''' At the first invalid parameter it sets ReturnMsg and returns Nothing. On success ReturnMsg
    ''' is left unchanged, and the result holds one field per paramTable row in the same order,
    ''' which lets btnView_Click match prms(i) to row i.
    ''' </summary>
    Private Function PrepareParameter(ByRef ReturnMsg As String) As ParameterFields

        Dim returnPrms As New ParameterFields
        ' The arrays have indices 0 to 20, so a report can have at most 21 parameters.
        Dim prms(20) As CrystalDecisions.Shared.ParameterField
        Dim prmsDiscVal(20) As CrystalDecisions.Shared.ParameterDiscreteValue
        Dim errorParamCount As Integer = 0
        Dim DTPattern As Regex
        Dim prmID, prmVal, prmCalPattern, revisedValue As String

        For i As Integer = 0 To paramTable.Rows.Count - 1
            prmID = paramTable.Rows(i).Item("PARAM_ID").ToString
            ' The DEFAULT column holds the value currently on screen, which the user may have
            ' edited.
            prmVal = paramTable.Rows(i).Item("DEFAULT").ToString
            prmCalPattern = paramTable.Rows(i).Item("CAL_PATTERN").ToString

            revisedValue = prmVal
            prms(i) = New CrystalDecisions.Shared.ParameterField
            prms(i).ParameterFieldName = prmID

            prmsDiscVal(i) = New CrystalDecisions.Shared.ParameterDiscreteValue
            ' A required parameter counts as blank when it holds only whitespace.
            If paramTable.Rows(i).Item("Require_Valid").ToString = "1" And prmVal.Trim = "" Then
                ReturnMsg = "ต้องกรอกพารามิเตอร์  " & paramTable.Rows(i).Item("PARAM_NAME").ToString
                Return Nothing
            End If


            'Data Validation
            If prmCalPattern = "Date" Then
                ' The pattern is not anchored, so it only needs to appear somewhere in the text:
                ' "5/3/2024" and "15/12/24" both match. A blank date skips every check. A matching
                ' value is replaced by dateConvert's result only when checkDate returns True.
                DTPattern = New Regex("([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]")
                If prmVal <> "" Then
                    If DTPattern.IsMatch(prmVal) Then      'เช็ค format วันที่ ว่ากรอกมาถูกไหม
                        If g.checkDate(prmVal) = True Then     'เช็คว่ากด 31 เดือน 2 นี่ การันตีได้เลยว่ามันไม่มีจริง
                            revisedValue = g.dateConvert(prmVal)
                        Else
                            ReturnMsg = "ค่า วันเดือนปี ในพารามิเตอร์ " & paramTable.Rows(i).Item("PARAM_NAME").ToString & " ที่ระบุไม่สามารถใช้ได้"
                            Return Nothing
                        End If
                    Else
                        ReturnMsg = "กรุณากรอกค่าในพารามิเตอร์ " & paramTable.Rows(i).Item("PARAM_NAME").ToString & " ในรูปแบบ dd/mm/yyyy เท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf prmCalPattern = "Number" Then
                DTPattern = New Regex("[0-9]+")
                Dim valisInt As Integer
                Dim valisDbl As Double
                If prmVal <> "" Then
                    ' The value must contain a digit, parse as a Double and round into Integer
                    ' range. Assigning the string to an Integer then rounds half to even, so
                    ' "12.5" becomes "12" and "13.5" becomes "14".
                    If DTPattern.IsMatch(prmVal) AndAlso Double.TryParse(prmVal, valisDbl) AndAlso Math.Round(valisDbl) >= Integer.MinValue AndAlso Math.Round(valisDbl) <= Integer.MaxValue Then
                        valisInt = prmVal
                        revisedValue = valisInt.ToString.Trim
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i).Item("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf prmCalPattern = "Currency" Then
                ' The value is reformatted with group separators and three decimals, so "1234.5"
                ' becomes "1,234.500" where the decimal separator is a point. The unanchored regex
                ' then only needs three digits after a point somewhere in that text.
                DTPattern = New Regex("\d+(\.\d{3})")
                If prmVal <> "" Then
                    If IsNumeric(prmVal) AndAlso DTPattern.IsMatch(CDbl(prmVal).ToString("n3")) Then
                        revisedValue = CDbl(prmVal).ToString("n3")
                    Else
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i).Item("PARAM_NAME").ToString & " ในรูปแบบตัวเลขเท่านั้น"
                        Return Nothing
                    End If
                End If
            ElseIf prmCalPattern = "Text" Then
                ' Text values are only trimmed; any other CAL_PATTERN value passes unchanged.
                revisedValue = prmVal.Trim
            End If

            'Check Range
            If paramTable.Rows(i).Item("RANGE_VALID_FROM").ToString.Trim = "" And paramTable.Rows(i).Item("RANGE_VALID_TO").ToString.Trim = "" Then

            Else
                If prmCalPattern = "Number" Or prmCalPattern = "Currency" Then
                    ' The entry is read as a whole number, so "1,500" is read as 1500; a blank
                    ' entry reads as 0 and a blank bound is not checked. Date and Text values are
                    ' never range-checked.
                    Dim rangeVal As Double = If(prmVal.Trim = "", 0, CDbl(prmVal))
                    ' Each bound is read with Val, which takes the leading number, so "10" and "10
                    ' units" both mean 10. With FROM 1 and TO 100, the values 0 and 150 fail and
                    ' 100 passes.
                    If (paramTable.Rows(i).Item("RANGE_VALID_FROM").ToString.Trim <> "" AndAlso rangeVal < Val(paramTable.Rows(i).Item("RANGE_VALID_FROM").ToString.Trim)) Or (paramTable.Rows(i).Item("RANGE_VALID_TO").ToString.Trim <> "" AndAlso rangeVal > Val(paramTable.Rows(i).Item("RANGE_VALID_TO").ToString.Trim)) Then
                        ReturnMsg = "กรุณากรอกค่า " & paramTable.Rows(i).Item("PARAM_NAME").ToString & " ให้อยู่ในช่วงที่กำหนดคือ ตั้งแต่ " & paramTable.Rows(i).Item("RANGE_VALID_FROM").ToString.Trim & " ถึง " & paramTable.Rows(i).Item("RANGE_VALID_TO").ToString.Trim
                        Return Nothing
                    End If
                End If
            End If


            ' Each valid parameter gets exactly one discrete value, the converted one, while the
            ' range check above used the text as entered.
            prmsDiscVal(i).Value = revisedValue
            prms(i).CurrentValues.Add(prmsDiscVal(i))
            returnPrms.Add(prms(i))
        Next

        Return returnPrms
    End Function

    ''' <summary>
    ''' Restores by position: row i takes the trimmed default from defaultTable row i, and nothing
    ''' is re-read from the XML.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If paramTable.Rows.Count > 0 Then
            For i As Integer = 0 To paramTable.Rows.Count - 1
                paramTable.Rows(i).Item("DEFAULT") = defaultTable.Rows(i).Item("DEFAULT").ToString.Trim
            Next
        End If
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click

        If IsNothing(activeReport) Then 'ตอนนี้ยังไม่ได้เลือกเมนู
            Exit Sub
        End If

        'ตั้งค่าพารามิเตอร์
        Dim msg As String = String.Empty
        Dim prms As ParameterFields
        ' The wait cursor is reset on each exit below: failed validation, query error and success.
        Me.Cursor = Cursors.WaitCursor
        prms = PrepareParameter(msg)

        ' The message is tested rather than prms, because PrepareParameter reports failure by
        ' setting msg.
        If msg <> "" Then
            Me.Cursor = Cursors.Default
            MsgBox(msg)
            Exit Sub
        End If


        'Fill ข้อมูล

        Dim ds As New mysqlReportDS
        ' Runs the SQL text stored by initial against the connection string set there.
        Try
            mysqlconn.Open()

            Dim sqlCmd As MySqlCommand = mysqlconn.CreateCommand
            sqlCmd.CommandText = _sqlCmd

            Dim sqlDA As New MySqlDataAdapter
            sqlDA.SelectCommand = sqlCmd

            'เพิ่ม parameters
            For i As Integer = 0 To paramTable.Rows.Count - 1
                Dim paramName As String = paramTable.Rows(i).Item("PARAM_ID").ToString
                ' The query receives the value PrepareParameter converted for the report (row i of
                ' prms), so a date goes to MySQL as yyyy-mm-dd.
                Dim paramValue As String = CType(prms(i).CurrentValues(0), ParameterDiscreteValue).Value
                ' A PARAM_ID of "@startDate" becomes "?startDate", so the SQL must use those
                ' ?-prefixed names. Every paramTable row is bound whether or not the SQL refers to
                ' it.
                paramName = "?" & paramName.Replace("@", "")
                sqlDA.SelectCommand.Parameters.AddWithValue(paramName, paramValue)
            Next

            ' The table is cleared first so that rows from a previous View are not kept.
            SelectedDataTable.Clear()
            sqlDA.Fill(SelectedDataTable)

        Catch ex As Exception
            ' After an error the report is not bound, and View stops here.
            g.sendError(ex.Message)
            Me.Cursor = Cursors.Default
            ' Exit Sub inside Catch still runs Finally, so the connection is closed on this path
            ' too.
            Exit Sub
        Finally
            mysqlconn.Close()
        End Try

        ' Report logon details come from My.Settings, separately from the connection string used
        ' for the query above.
        Dim tableLogonInfos As New TableLogOnInfos
        Dim tableLogonInfo As New TableLogOnInfo
        Dim connectionInfo As ConnectionInfo = New ConnectionInfo
        Dim myReportDocument As ReportDocument = New ReportDocument

        ' Settings the Connection Info
        With connectionInfo

            'set server name
            .ServerName = My.Settings.mysqlServer

            'set database name
            .DatabaseName = My.Settings.mysqlDB

            'set user id
            .UserID = My.Settings.mysqlUser

            'set password for the userid
            .Password = My.Settings.mysqlPassword

        End With


        'Set DB Logon for Report
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In activeReport.Database.Tables
            ' Every table in the report gets the same server, database and credentials.
            tableLogonInfo = myTable.LogOnInfo
            tableLogonInfo.ConnectionInfo = connectionInfo
            myTable.ApplyLogOnInfo(tableLogonInfo)
        Next

        ' The report reads the rows already fetched, bound after the logon is applied.
        activeReport.SetDataSource(SelectedDataTable)

        ' The viewer receives the same converted values that were bound to the query.
        CrystalReportViewer1.ParameterFieldInfo = prms
        CrystalReportViewer1.ReportSource = activeReport

        Me.Cursor = Cursors.Default


    End Sub

    ' Use this function for setting DB connection for the Crystal report using VB.NET
    ' Ref http://www.c-sharpcorner.com/FAQ/932/setting-DB-Logon-for-Crystal-report-using-vb.aspx
    Private Sub SetDBLogonForReport(ByVal myConnectionInfo As ConnectionInfo, ByVal myReportDocument As ReportDocument)

        ' Declaring and Initializing variables and objects to use
        Dim myTableLogonInfo As TableLogOnInfo
        ' Getting the logon information for each table in the report
        For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myReportDocument.Database.Tables
            ' Getting the current table logon information
            myTableLogonInfo = myTable.LogOnInfo

            ' Setting the connection information for the logon parameters.
            myTableLogonInfo.ConnectionInfo = myConnectionInfo

            ' Applying the connection to the table
            myTable.ApplyLogOnInfo(myTableLogonInfo)

            ' Checking if the table name has the word proc in it (Stored Procedures)
            If myTable.Name.IndexOf("proc", StringComparison.OrdinalIgnoreCase) > -1 Then
                ' In a database named "sales", a table located at "getOrdersProc" becomes
                ' "sales.dbo.getOrdersProc". The name test ignores case.
                myTable.Location = myConnectionInfo.DatabaseName & ".dbo." & myTable.Location
            End If

            ' Changing the Server and Database name for tables already in the report. This is also needed in case you are getting parameters from the report at run time
            ' Notice that when the parameters of the report are being read for this information, the table name is <Server Name>.<Database Name>.DBO.<Stored Procedure Name>
            ' So this part of the code will not effect that information.
            ' But do not work with sub-reports. Don't know why
            myTable.LogOnInfo.ConnectionInfo.ServerName = myConnectionInfo.ServerName
            myTable.LogOnInfo.ConnectionInfo.DatabaseName = myConnectionInfo.DatabaseName
        Next

    End Sub

    ''' <summary>
    ''' Builds logon details from My.Settings with the fixed ServerName "MySQL ODBC" and
    ''' AllowCustomConnection set to True. btnView_Click builds its own ConnectionInfo from the
    ''' server setting instead.
    ''' </summary>
    Private Function PrepareReportConnection() As ConnectionInfo

        Dim connectionInfo As New CrystalDecisions.Shared.ConnectionInfo

        'False for using ODBC, True for PC Direct
        connectionInfo.AllowCustomConnection = True

        'set ODBC name
        connectionInfo.ServerName = "MySQL ODBC"

        'set database name
        connectionInfo.DatabaseName = My.Settings.mysqlDB

        'set user id
        connectionInfo.UserID = My.Settings.mysqlUser

        'set password for the userid
        connectionInfo.Password = My.Settings.mysqlPassword

        Return connectionInfo

    End Function

End Class
