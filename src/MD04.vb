''' <summary>
''' Windows form for maintaining asset users: a grid lists every row of ASSET_USER, and text boxes
''' edit one user. My.Settings.selectedServer picks the path for every database call. The value "SQL
''' Server" uses sqlconn, and any other value uses mysqlconn. Each operation opens its connection
''' and closes it again when done. Save and delete call the stored procedures MD04_SAVE and
''' MD04_CANCEL inside a transaction and read their text result from the O_RESULT output parameter.
''' After a successful change, the form is cleared and initialData refills the grid's table.
''' </summary>
Public Class MD04
    Private sqlconn As New SqlClient.SqlConnection
    Private mysqlconn As New MySql.Data.MySqlClient.MySqlConnection
    Private g As New generalClass
    Private d As New dbClass
    ''' <summary>
    ''' The two user queries return the same columns but build FULLNAME differently. SQL Server
    ''' joins the strings with +, while MySQL needs CONCAT_WS, so first name "Anna" and last name
    ''' "Lee" give "Anna Lee" on both servers.
    ''' </summary>
    Private userSQL As String = "SELECT USER_ID, USER_FIRSTNAME, USER_LASTNAME, DEPARTMENT, POSITION, " & _
    "  USER_FIRSTNAME + ' ' + USER_LASTNAME FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"
    Private usermySQL As String = "SELECT USER_ID, USER_FIRSTNAME, USER_LASTNAME, DEPARTMENT, POSITION, " & _
    "  CONCAT_WS(' ', USER_FIRSTNAME, USER_LASTNAME) FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"

    ''' <summary>
    ''' Closing the form turns the asset-management menu on the main form back on and re-enables the
    ''' other menus through g.
    ''' </summary>
    Private Sub MD04_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAstMng.Enabled = True
        g.enableAllMenu()
    End Sub

    Private Sub MD04_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both connections take the same string from d.getSqlConnectionString. Only the one
        ' matching the selected server is used later.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
        Me.Icon = main.Icon
        Me.initialData()
        Me.clearForm()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' The handler loads the text boxes only when exactly one row is selected. Note that And
        ' evaluates both conditions, so the selection count is read even when the grid is empty.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim foundRow As Integer = GridView1.GetSelectedRows()(0)
            ' A negative row handle clears the form instead of reading cell values.
            If foundRow > -1 Then
                getUserInfo()
            Else
                clearForm()
            End If
        End If
    End Sub

    Private Sub tbxUserID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxUserID.Leave
        ' Leaving the ID box empty does nothing, so a blank ID never clears the other fields.
        If tbxUserID.Text = "" Then Exit Sub

        Dim row As Integer = g.findGridItem(GridView1, "USER_ID", tbxUserID.Text)
        ' When the typed ID already exists, the grid's focus moves to that row. When it does not,
        ' the other fields are cleared but the typed ID is kept, so a new user can be entered
        ' under it.
        If row > -1 Then
            getUserInfo()
            GridView1.FocusedRowHandle = row
        Else
            Dim userID As String = tbxUserID.Text
            clearForm()
            tbxUserID.Text = userID
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' checkData shows its own message and focuses the empty field, so the button just stops
        ' here.
        If Not checkData() Then
            Exit Sub
        End If

        Dim successFlag As Boolean = False
        Dim sMSG As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()

            Dim tran As SqlClient.SqlTransaction = sqlconn.BeginTransaction()

            Try
                Dim cmmd As SqlClient.SqlCommand = sqlconn.CreateCommand
                cmmd.CommandText = "[MD04_SAVE]"
                cmmd.CommandType = CommandType.StoredProcedure
                cmmd.Transaction = tran

                ' Every text field is trimmed before it is sent. The logged-in user goes along as
                ' the admin ID.
                cmmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_USER_FIRSTNAME", tbxFirstname.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_USER_LASTNAME", tbxLastname.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_DEPARTMENT", tbxDepartment.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_POSITION", tbxPosition.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_ADMIN_USER_ID", My.Settings.loginUser)

                cmmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                ' The commit comes only after the procedure returns. Any exception rolls back,
                ' shows the exception message and leaves successFlag False, so the form keeps its
                ' input.
                cmmd.ExecuteNonQuery()
                tran.Commit()

                sMSG = cmmd.Parameters("@O_RESULT").Value.ToString.Trim
                successFlag = True
            Catch ex As Exception
                successFlag = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else   ' My.Settings.selectedServer = "MySQL"
            mysqlconn.Open()

            Dim tran As MySql.Data.MySqlClient.MySqlTransaction = mysqlconn.BeginTransaction()
            Try
                Dim cmmd As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                cmmd.CommandText = "MD04_SAVE"
                cmmd.CommandType = CommandType.StoredProcedure
                cmmd.Transaction = tran

                cmmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_USER_FIRSTNAME", tbxFirstname.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_USER_LASTNAME", tbxLastname.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_DEPARTMENT", tbxDepartment.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_POSITION", tbxPosition.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_ADMIN_USER", My.Settings.loginUser)

                cmmd.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                cmmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output

                cmmd.ExecuteNonQuery()
                ' On MySQL the output value is read before the commit, while SQL Server reads it
                ' afterwards. Both read it only after the procedure has run.
                sMSG = cmmd.Parameters("?O_RESULT").Value.ToString.Trim
                tran.Commit()
                successFlag = True
            Catch ex As Exception
                successFlag = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        If successFlag Then
            ' MySQL's procedure returns a code. "0" becomes the added message and "1" the edited
            ' message. Any other code, and every SQL Server result, is shown as returned.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case sMSG
                    Case "0"
                        sMSG = "เพิ่มข้อมูลผู้ใช้ทรัพย์สินเรียบร้อย"
                    Case "1"
                        sMSG = "แก้ไขข้อมูลผู้ใช้ทรัพย์สินเรียบร้อย"
                End Select
            End If
            g.sendOK(sMSG)
            ' The form is cleared and the user table reloaded, so the grid shows the saved row.
            Call clearForm()
            Call initialData()
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Delete runs the same full-field check as save, so the first name, last name and
        ' department boxes must also be filled before a user can be deleted.
        If Not checkData() Then
            Exit Sub
        End If

        ' Nothing is sent to the database unless the user answers Yes to the confirmation that
        ' names the ID.
        Dim answer As DialogResult = g.sendYesNo("ต้องการลบข้อมูลผู้ใช้ทรัพย์สินรหัส : " & tbxUserID.Text & " หรือไม่?")
        If answer = Windows.Forms.DialogResult.Yes Then

        Dim successFlag As Boolean = False
        Dim sMSG As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()

            Dim tran As SqlClient.SqlTransaction = sqlconn.BeginTransaction()

            Try
                Dim cmmd As SqlClient.SqlCommand = sqlconn.CreateCommand
                cmmd.CommandText = "[MD04_CANCEL]"
                cmmd.CommandType = CommandType.StoredProcedure
                cmmd.Transaction = tran

                ' The cancel procedure needs only the user ID and the admin ID. Its result comes
                ' back in O_RESULT, as in save.
                cmmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                cmmd.Parameters.AddWithValue("@P_ADMIN_USER_ID", My.Settings.loginUser)

                cmmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                cmmd.ExecuteNonQuery()
                tran.Commit()

                sMSG = cmmd.Parameters("@O_RESULT").Value.ToString.Trim

            Catch ex As Exception
                successFlag = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else   ' My.Settings.selectedServer = "MySQL"
            mysqlconn.Open()

            Dim tran As MySql.Data.MySqlClient.MySqlTransaction = mysqlconn.BeginTransaction()
            Try
                Dim cmmd As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand
                cmmd.CommandText = "MD04_CANCEL"
                cmmd.CommandType = CommandType.StoredProcedure
                cmmd.Transaction = tran

                cmmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                cmmd.Parameters.AddWithValue("?P_ADMIN_USER_ID", My.Settings.loginUser)

                cmmd.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                cmmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output

                ' The output is read before the commit here too. On an exception, sMSG stays
                ' empty.
                cmmd.ExecuteNonQuery()
                sMSG = cmmd.Parameters("?O_RESULT").Value.ToString.Trim
                tran.Commit()

            Catch ex As Exception
                successFlag = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' Only a result of "0" counts as deleted; any other text is shown as an error and the form
        ' is kept. MySQL's codes go on to their messages below.
        If sMSG = "0" Or (My.Settings.selectedServer.ToUpper = "MYSQL" And sMSG <> "") Then
            successFlag = True
        Else
            g.sendError(sMSG)
            successFlag = False
        End If

        If successFlag Then
            ' MySQL codes are mapped to messages: "0" becomes the deleted message and "-1" the
            ' not-found message. Both are shown through sendOK, and other codes are shown
            ' unchanged.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case sMSG
                    Case "0"
                        sMSG = "ลบข้อมูลผู้ใช้ทรัพย์สินเรียบร้อย"
                    Case "-1"
                        sMSG = "ไม่พบข้อมูลผู้ใช้ทรัพย์สินดังกล่าวในระบบ"
                End Select
            End If
            g.sendOK(sMSG)
            Call clearForm()
            Call initialData()
        End If

        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing also reloads the table, so the grid picks up changes made elsewhere.
        Call clearForm()
        Call initialData()
    End Sub

#Region "Function and Subroutine"
    Private Sub initialData()
        ' assetUserTable is refilled from the query that matches the server, and the connection is
        ' opened only for the fill.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, userSQL, assetUserTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, usermySQL, assetUserTable)
            mysqlconn.Close()
        End If
    End Sub

    Private Sub clearForm()
        ' Only the text boxes are reset. The grid's focused row stays where it was.
        tbxUserID.Text = ""
        tbxFirstname.Text = ""
        tbxLastname.Text = ""
        tbxDepartment.Text = ""
        tbxPosition.Text = ""
    End Sub

    Private Sub getUserInfo()
        ' Values come from the grid's focused row, not from the database. Each column is converted
        ' with ToString, so the row must have all five columns.
        tbxUserID.Text = GridView1.GetFocusedRowCellValue("USER_ID").ToString
        tbxFirstname.Text = GridView1.GetFocusedRowCellValue("USER_FIRSTNAME").ToString
        tbxLastname.Text = GridView1.GetFocusedRowCellValue("USER_LASTNAME").ToString
        tbxDepartment.Text = GridView1.GetFocusedRowCellValue("DEPARTMENT").ToString
        tbxPosition.Text = GridView1.GetFocusedRowCellValue("POSITION").ToString
    End Sub

    Private Function checkData() As Boolean
        ' The checks run in a fixed order and stop at the first empty box, which gets the focus.
        ' Position is never required. The test compares the raw text, so a box holding only spaces
        ' passes.
        If tbxUserID.Text = "" Then
            g.sendError("กรุณากรอกรหัสประจำตัวผู้ใช้ทรัพย์สิน")
            tbxUserID.Focus()
            Return False
        End If

        If tbxFirstname.Text = "" Then
            g.sendError("กรุณากรอกชื่อจริง")
            tbxFirstname.Focus()
            Return False
        End If

        If tbxLastname.Text = "" Then
            g.sendError("กรุณากรอกนามสกุล")
            tbxLastname.Focus()
            Return False
        End If

        If tbxDepartment.Text = "" Then
            g.sendError("กรุณากรอกแผนกที่ผู้ใช้สังกัด")
            tbxDepartment.Focus()
            Return False
        End If

        Return True
    End Function
#End Region
End Class
