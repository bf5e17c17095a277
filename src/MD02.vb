Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Public Class MD02
    Private sqlconn As New SqlConnection
    Private mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
    ''' <summary>
    ''' This re-enables the menu entry for this screen and the rest of the menu when the form
    ''' closes.
    ''' </summary>
    Private Sub MD02_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuGroupMng.Enabled = True
        g.enableAllMenu()
    End Sub
    Private Sub MD02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any value other than exactly "SQL Server" selects the MySQL connection here and in every
        ' other branch.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If

        'set form icon
        Me.Icon = main.Icon

        ' The type lookup is loaded before the form is cleared. The grid stays empty until Filter
        ' is pressed.
        initialData()

        'clear form
        clearForm()
    End Sub
    Private Sub initialData()
        If My.Settings.selectedServer = "SQL Server" Then
            ' Both connections are shared fields, opened and closed around each single operation
            ' rather than held open.
            sqlconn.Open()
            ' The group list is emptied whenever the types reload, so the grid never shows groups
            ' under a type list that has changed.
            groupTable.Clear()
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            sqlconn.Close()
        Else
            mysqlconn.Open()
            groupTable.Clear()
            g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            mysqlconn.Close()
        End If
    End Sub
    Private Sub clearForm()
        tbxGroupID.Text = ""
        tbxGroupNameTHA.Text = ""
        tbxGroupNameENG.Text = ""
    End Sub
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        getGroupData()
    End Sub
    Private Sub getGroupInfo()
        '*** Get Data to text box ***
        tbxGroupID.Text = GridView1.GetFocusedRowCellValue("GROUP_ID").ToString()
        ' This needs a focused data row, because each cell value is converted to text directly.
        tbxGroupNameTHA.Text = GridView1.GetFocusedRowCellValue("GROUP_NAME_THA").ToString()
        tbxGroupNameENG.Text = GridView1.GetFocusedRowCellValue("GROUP_NAME_ENG").ToString()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Set Detail Data to be shown
        'Get selected row
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            ' This acts only when exactly one row is selected. GetSelectedRows returns row
            ' handles, and a negative handle clears the form.
            Dim selectedRow As Integer = GridView1.GetSelectedRows()(0)
            If selectedRow > -1 Then
                getGroupInfo()
            Else
                clearForm()
            End If
        End If
    End Sub

    Private Sub tbxGroupID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxGroupID.Leave
        If tbxGroupID.Text = "" Then Exit Sub
        ' A return of -1 means the ID is not in the loaded grid rows.
        Dim rowIndex As Integer = g.findGridItem(GridView1, "GROUP_ID", tbxGroupID.Text)
        If rowIndex > -1 Then
            getGroupInfo()
            ' The text boxes are filled before focusing the row. Moving focus raises
            ' FocusedRowChanged, which loads the same values again.
            GridView1.FocusedRowHandle = rowIndex
        Else
            'keep group id
            Dim groupID As String = tbxGroupID.Text
            ' clearForm also blanks the ID, so the typed ID is kept and put back, leaving it ready
            ' to add as a new group.
            clearForm()
            tbxGroupID.Text = groupID
        End If
    End Sub
    Private Function checkData() As Boolean
        ' A type must be chosen before save and delete, and both names are required even when
        ' deleting.
        If lkupType.Text = "" Or lkupType.EditValue = "" Or lkupType.Text.Length = 0 Then
            g.sendError("กรุณาเลือกประเภทของทรัพย์สิน")
            lkupType.Focus()
            Return False
        ElseIf tbxGroupID.Text = "" Then
            g.sendError("กรุณากรอกรหัสกลุ่มทรัพย์สิน")
            tbxGroupID.Focus()
            Return False
        ElseIf tbxGroupNameTHA.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายกลุ่มทรัพย์สินภาษาไทย")
            tbxGroupNameTHA.Focus()
            Return False
        ElseIf tbxGroupNameENG.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายกลุ่มทรัพย์สินภาษาอังกฤษ")
            tbxGroupNameENG.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'check invalid data
        If Not checkData() Then Exit Sub

        Dim success As Boolean = False
        Dim resultValue As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then

            sqlconn.Open()
            ' The command below must be given this transaction. SqlClient rejects a command on a
            ' connection with a pending local transaction unless its Transaction is set.
            Dim transObj As SqlTransaction = sqlconn.BeginTransaction()

            Try
                Dim CMD As SqlCommand = sqlconn.CreateCommand
                CMD.CommandType = CommandType.StoredProcedure

                'call the SP.
                CMD.CommandText = "[MD02_SAVE]"

                'Assign transaction object to commend object for use in transaction
                CMD.Transaction = transObj

                'Define simple SP parameters, SQL statement exactly matches field in SP
                CMD.Parameters.AddWithValue("@P_GROUP_ID", tbxGroupID.Text.Trim())
                ' The type is taken from the lookup's displayed text, the same value getGroupData
                ' filters on.
                CMD.Parameters.AddWithValue("@P_TYPE_ID", lkupType.Text.Trim())
                CMD.Parameters.AddWithValue("@P_GROUP_NAME_THA", tbxGroupNameTHA.Text.Trim())
                CMD.Parameters.AddWithValue("@P_GROUP_NAME_ENG", tbxGroupNameENG.Text.Trim())
                CMD.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)

                'Define ouput parameter, SQL statement exactly named as SP
                CMD.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                ' A VarChar output parameter needs an explicit size, or the returned text cannot
                ' be read back.
                CMD.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                'Execute stored procedure
                CMD.ExecuteNonQuery()

                'Commit transaction
                transObj.Commit()

                'Read output parameter from SP

                resultValue = CMD.Parameters.Item("@O_RESULT").Value.ToString().Trim()
                ' This is reached only after the commit and the output read. On an exception the
                ' transaction is rolled back, the message is shown, and the form and grid are not
                ' refreshed.
                success = True

            Catch ex As Exception
                success = False
                transObj.Rollback()
                g.sendError(ex.Message)
            Finally
                'close connection
                sqlconn.Close()
            End Try

        Else
            mysqlconn.Open()
            Dim transObj As MySqlTransaction = mysqlconn.BeginTransaction()

            Try
                'Define commend object and specify sp name
                Dim cmd As MySqlCommand = mysqlconn.CreateCommand()
                cmd.CommandType = CommandType.StoredProcedure

                'call the SP.
                cmd.CommandText = "MD02_SAVE"

                'Assign transaction object to commend object for use in transaction
                cmd.Transaction = transObj

                'Define simple SP parameters
                cmd.Parameters.AddWithValue("?P_GROUP_ID", tbxGroupID.Text.Trim())
                cmd.Parameters.AddWithValue("?P_TYPE_ID", lkupType.Text.Trim())
                cmd.Parameters.AddWithValue("?P_GROUP_NAME_THA", tbxGroupNameTHA.Text.Trim())
                cmd.Parameters.AddWithValue("?P_GROUP_NAME_ENG", tbxGroupNameENG.Text.Trim())
                cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                'Define ouput parameter, SQL statement exactly named as SP
                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output

                'Execute StoredProcedure
                cmd.ExecuteNonQuery()

                'Read output parameter from SP
                resultValue = cmd.Parameters("?O_RESULT").Value.ToString().Trim()

                'Commit transaction
                transObj.Commit()
                success = True

            Catch ex As Exception
                success = False
                transObj.Rollback()
                g.sendError(ex.Message)
            Finally
                'close connection
                mysqlconn.Close()
            End Try
        End If

        'Check result
        If success Then

            'Save success

            'Keep current value on lkupType
            Dim buffType As String = lkupType.Text

            ' Only the MySQL path turns the numeric status into a message. On SQL Server the
            ' output text is shown as returned. A setting that is neither "SQL Server" nor MySQL
            ' in any case runs the MySQL calls but skips this mapping.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Dim satusSQL As String = resultValue
                If satusSQL = "0" Then
                    resultValue = "เพิ่มข้อมูลกลุ่มทรัพย์สินเรียบร้อย"

                ElseIf satusSQL = "1" Then
                    resultValue = "แก้ไขข้อมูลกลุ่มทรัพย์สินเรียบร้อย"

                End If

            End If
            g.sendOK(resultValue)

            'Clear form
            clearForm()

            'Refresh lookup
            initialData()

            'Set type back
            lkupType.EditValue = buffType

            'Refresh Grid
            getGroupData()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'check invalid data
        If Not checkData() Then Exit Sub

        'Delete data
        If g.sendYesNo("ต้องการลบข้อมูลกลุ่มทรัพย์สินรหัส : " & tbxGroupID.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then
            Dim success As Boolean = False
            Dim resultValue As String = String.Empty

            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Dim transObj As SqlTransaction = sqlconn.BeginTransaction()

                Try
                    'Define commend object and specify sp name
                    Dim CMD As SqlCommand = sqlconn.CreateCommand
                    CMD.CommandText = "[MD02_CANCEL]"
                    CMD.CommandType = CommandType.StoredProcedure

                    'Assign transaction object to commend object for use in transaction
                    CMD.Transaction = transObj

                    'Define simple SP parameters
                    CMD.Parameters.AddWithValue("@P_GROUP_ID", tbxGroupID.Text.Trim())
                    CMD.Parameters.AddWithValue("@P_TYPE_ID", lkupType.Text.Trim())
                    CMD.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)

                    'Define ouput parameter, SQL statement exactly named as SP
                    CMD.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    CMD.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                    'Execute StoredProcedure
                    CMD.ExecuteNonQuery()

                    'Commit transaction
                    transObj.Commit()

                    'Read output parameter from SP
                    resultValue = CMD.Parameters.Item("@O_RESULT").Value.ToString().Trim()

                Catch ex As Exception
                    success = False
                    transObj.Rollback()
                    g.sendError(ex.Message)
                Finally
                    'close connection
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.Open()
                Dim transObj As MySqlTransaction = mysqlconn.BeginTransaction()

                Try
                    'Define commend object and specify sp name
                    Dim cmd As MySqlCommand = mysqlconn.CreateCommand()
                    cmd.CommandText = "MD02_CANCEL"
                    cmd.CommandType = CommandType.StoredProcedure

                    'Assign transaction object to commend object for use in transaction
                    cmd.Transaction = transObj

                    'Define simple SP parameters
                    cmd.Parameters.AddWithValue("?P_GROUP_ID", tbxGroupID.Text.Trim())
                    cmd.Parameters.AddWithValue("?P_TYPE_ID", lkupType.Text.Trim())
                    cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                    'Define ouput parameter, SQL statement exactly named as SP
                    cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                    cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output

                    'Execute StoredProcedure
                    cmd.ExecuteNonQuery()

                    'Read output parameter from SP
                    resultValue = cmd.Parameters("?O_RESULT").Value.ToString().Trim()

                    'Commit transaction
                    transObj.Commit()

                Catch ex As Exception
                    success = False
                    transObj.Rollback()
                    g.sendError(ex.Message)
                Finally
                    'close connection
                    mysqlconn.Close()
                End Try

            End If

            'Check result
            If resultValue = "0" Or (My.Settings.selectedServer.ToUpper = "MYSQL" And resultValue <> "") Then
                ' Delete succeeds only when the stored procedure returns exactly 0. Any other
                ' value is passed to sendError, and the form and grid are left as they are.
                ' MySQL's codes go on to their messages below. After a caught exception the value
                ' is empty and its message has been shown already.
                success = True
            ElseIf resultValue <> "" Then
                g.sendError(resultValue)
                success = False
            End If

            If success Then

                'Save success

                'Keep current value on lkupType
                Dim buffType As String = lkupType.Text

                If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                    Dim status As String = resultValue
                    If status = "0" Then
                        resultValue = "ลบข้อมูลกลุ่มทรัพย์สินเรียบร้อย"

                    ElseIf status = "-1" Then
                        resultValue = "ไม่พบข้อมูลกลุ่มทรัพย์สินนี้ในระบบ"

                    ElseIf status = "-2" Then
                        resultValue = "ไม่สามารถลบข้อมูลกลุ่มทรัพย์สินได้เนื่องจากมีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในกลุ่มทรัพย์สินดังกล่าว"

                    End If


                End If
                ' After success the form is cleared and the lookup reloaded. The type is then
                ' restored from the saved text so the grid reloads for the same type.
                g.sendOK(resultValue)

                'Clear form
                clearForm()

                'Refresh lookup
                initialData()

                'Set type back
                lkupType.EditValue = buffType

                'Refresh Grid
                getGroupData()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reloading the types also empties the group grid.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Clear form
        clearForm()

        'Refresh lookup
        initialData()
    End Sub
    Private Sub getGroupData()
        ' "All" lists every group regardless of type. Any other text is used as the TYPE_ID
        ' filter.
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then
            Dim sql As String = String.Empty
            If lkupType.Text = "All" Then
                sql = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_THA, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
            Else
                Dim typeID As String = lkupType.Text
                ' MySQL treats a backslash as an escape inside string literals, so it is doubled
                ' only for MySQL. Single quotes are doubled for both servers. For example, a'b
                ' becomes a''b.
                If My.Settings.selectedServer <> "SQL Server" Then typeID = typeID.Replace("\", "\\")
                typeID = typeID.Replace("'", "''")
                sql = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_THA, GROUP_NAME_ENG FROM ASSET_GROUP WHERE TYPE_ID = '" & typeID & "' ORDER BY GROUP_ID ASC"

            End If
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                g.fillDataTableForSQL(sqlconn, sql, groupTable)
                sqlconn.Close()
            Else
                mysqlconn.Open()
                g.fillDataTableForMySQL(mysqlconn, sql, groupTable)
                mysqlconn.Close()

            End If

        End If
    End Sub
End Class
