' Windows form for maintaining system users, backed by either SQL Server or MySQL depending on
' My.Settings.selectedServer. initialData loads the system-user grid, the asset-user lookup and
' the fixed level list. The operator picks a grid row or types a user ID, which fills the fields
' and decides whether the password boxes are open (new ID) or locked (existing ID). Save and
' delete each call a stored procedure inside a transaction, show the returned message, then run
' clearForm and initialData. Both connection objects live as fields and are opened and closed
' around each operation, so MD05_Load must set the connection string before anything reads data.
Imports devExpress.XtraGrid.Columns
Imports devExpress.XtraGrid.Views.Grid
Imports devExpress.XtraGrid.GridControl
Imports MySql.Data.MySqlClient
Public Class MD05

    ''' <summary>
    ''' Only the connection matching the selected server gets a connection string in MD05_Load.
    ''' Every other method branches the same way, so the unused connection is never opened.
    ''' </summary>
    Dim sqlconn As SqlClient.SqlConnection = New SqlClient.SqlConnection
    Dim mysqlconn As MySqlConnection = New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass

    ''' <summary>
    ''' MySQL version of the grid query. LEFT JOIN keeps system users with no matching asset user,
    ''' and CONCAT_WS skips null name parts, so such rows still appear with an empty FULLNAME.
    ''' LAST_LOGIN becomes text such as day/month/year , hour:minute.
    ''' </summary>
    Dim userMySQL As String = "SELECT S.USER_ID, S.PASSWORD, S.LEVEL, S.EMAIL, " & _
                              " S.LOGIN_FLAG, S.CANCEL_FLAG, CONCAT(DATE_FORMAT(S.LAST_LOGIN, '%d/%m/%Y'), ' , ', DATE_FORMAT(S.LAST_LOGIN, '%H:%i')) LAST_LOGIN, " & _
                              " S.ASSET_USER_ID, CONCAT_WS(' ',U.USER_FIRSTNAME ,U.USER_LASTNAME) FULLNAME " & _
                              " FROM ASSET_SYSTEM_USER S LEFT JOIN ASSET_USER U ON S.ASSET_USER_ID = U.USER_ID " & _
                              " ORDER BY S.USER_ID ASC"

    ''' <summary>
    ''' SQL Server version of the same grid columns. Style 103 gives dd/mm/yyyy and style 108 gives
    ''' hh:mi:ss, so the time here carries seconds that the MySQL query leaves out. Names are joined
    ''' with two spaces instead of one.
    ''' </summary>
    Dim userSQL As String = "SELECT S.USER_ID, S.PASSWORD, S.LEVEL, S.EMAIL, " & _
                            " S.LOGIN_FLAG, S.CANCEL_FLAG, CONVERT(VARCHAR(10), S.LAST_LOGIN, 103) + ' , ' + CONVERT(VARCHAR(10), S.LAST_LOGIN, 108) LAST_LOGIN, " & _
                            " S.ASSET_USER_ID, U.USER_FIRSTNAME + '  ' + U.USER_LASTNAME FULLNAME " & _
                            " FROM ASSET_SYSTEM_USER S LEFT JOIN ASSET_USER U ON S.ASSET_USER_ID = U.USER_ID " & _
                            " ORDER BY S.USER_ID ASC"

    ''' <summary>
    ''' The two lookup queries feed lkupUser with asset users. Only the one matching the selected
    ''' server is used in initialData.
    ''' </summary>
    Dim assetUserSQL As String = "SELECT USER_ID, USER_FIRSTNAME + '  ' + USER_LASTNAME FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"
    Dim assetUserMySQL As String = "SELECT USER_ID, CONCAT_WS(' ', USER_FIRSTNAME, USER_LASTNAME) FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"


    ''' <summary>
    ''' Closing the form turns its menu entry back on and restores the other menus through
    ''' generalClass.
    ''' </summary>
    Private Sub MD05_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuSysUserMng.Enabled = True
        g.enableAllMenu()
    End Sub
    ''' <summary>
    ''' The connection string is set first because initialData opens the connection straight away.
    ''' clearForm runs after the grid is loaded so setPasswordBoxEnable sees the real row count.
    ''' </summary>
    Private Sub MD05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
        Me.Icon = main.Icon
        initialData()
        clearForm()
    End Sub
    ''' <summary>
    ''' Fields are only refilled when the grid has rows and exactly one row is selected; otherwise
    ''' they keep their values. setPasswordBoxEnable still runs every time, which also blanks both
    ''' password boxes.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        Dim i As Integer
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            i = GridView1.GetSelectedRows()(0)
            If i > -1 Then
                getUserInfo()
            Else
                clearForm()
            End If
        End If
        setPasswordBoxEnable()
    End Sub

    ''' <summary>
    ''' An empty ID box is ignored. A known ID moves the grid focus to that row, which also raises
    ''' FocusedRowChanged. An unknown ID is treated as a new user: clearForm would blank the box, so
    ''' the typed text is saved and put back.
    ''' </summary>
    Private Sub tbxUserID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxUserID.Leave
        Dim i As Integer
        Dim user As String
        If tbxUserID.Text = "" Then
            Exit Sub
        End If

        i = g.findGridItem(GridView1, "USER_ID", tbxUserID.Text)

        If i > -1 Then
            GridView1.FocusedRowHandle = i
            getUserInfo()
        Else
            user = tbxUserID.Text
            clearForm()
            tbxUserID.Text = user
        End If

        setPasswordBoxEnable()

    End Sub

    ''' <summary>
    ''' Opens SP01 for the focused row's user and asset-user IDs. setPasswordBoxEnable shows this
    ''' button only when the ID box matches a grid row.
    ''' </summary>
    Private Sub btnChangePass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePass.Click
        Dim sp01 As New SP01
        sp01.setVariable(GridView1.GetFocusedRowCellValue("USER_ID").ToString, GridView1.GetFocusedRowCellValue("ASSET_USER_ID").ToString)
        sp01.Show()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' checkData shows its own error and moves focus, so a failed check simply stops here.
        If checkData() = False Then
            Exit Sub
        End If

        Dim res As Boolean = False

        Dim rMsg As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then

            sqlconn.Open()

            Dim tran As SqlClient.SqlTransaction = sqlconn.BeginTransaction
            Try
                Dim cmd As SqlClient.SqlCommand = sqlconn.CreateCommand
                cmd.CommandText = "[MD05_SAVE]"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran


                ' Values are trimmed before sending. Level is sent as lkupLevel's text, which is
                ' the LEVEL code because that column is the lookup's DisplayMember.
                cmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                cmd.Parameters.AddWithValue("@P_PASSWORD", tbxPassword.Text.Trim)
                cmd.Parameters.AddWithValue("@P_LEVEL", lkupLevel.Text.Trim)
                cmd.Parameters.AddWithValue("@P_ASSET_USER_ID", lkupUser.Text.Trim)
                cmd.Parameters.AddWithValue("@P_EMAIL", tbxEmail.Text.Trim)
                cmd.Parameters.AddWithValue("@P_ADMIN_USER", My.Settings.loginUser)
                ' The procedure returns its outcome through this 255-character output parameter.
                ' It is read after ExecuteNonQuery and shown to the operator.
                cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                cmd.ExecuteNonQuery()

                tran.Commit()

                rMsg = cmd.Parameters("@O_RESULT").Value.ToString.Trim

                res = True
            Catch ex As Exception
                res = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try

        Else

            mysqlconn.Open()

            Dim tran As MySqlTransaction = mysqlconn.BeginTransaction

            Try
                ' Same call as the SQL Server branch, but MySqlClient parameter names use the ?
                ' prefix and the procedure name has no brackets.
                Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                cmd.CommandText = "MD05_SAVE"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran

                cmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                cmd.Parameters.AddWithValue("?P_PASSWORD", tbxPassword.Text.Trim)
                cmd.Parameters.AddWithValue("?P_LEVEL", lkupLevel.Text.Trim)
                cmd.Parameters.AddWithValue("?P_ASSET_USER_ID", lkupUser.Text.Trim)
                cmd.Parameters.AddWithValue("?P_EMAIL", tbxEmail.Text.Trim)
                cmd.Parameters.AddWithValue("?P_ADMIN_USER", My.Settings.loginUser)
                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output

                cmd.ExecuteNonQuery()

                rMsg = cmd.Parameters("?O_RESULT").Value.ToString.Trim

                tran.Commit()
                res = True
            Catch ex As Exception
                res = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        If res = True Then

            ' Only here are numeric result codes turned into Thai messages: 0 for an added user,
            ' -1 when the asset user is already linked to another system user, -2 for an edited
            ' user. Any other code, and every SQL Server result, is shown as returned. This check
            ' compares case-insensitively with MYSQL, while the branch above sends anything other
            ' than exactly "SQL Server" to MySQL.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case rMsg
                    Case "0"
                        rMsg = "เพิ่มข้อมูลผู้ใช้ระบบเรียบร้อย"
                    Case "-1"
                        rMsg = "ระบบไม่สามารถเพิ่มข้อมูลผู้ใช้ระบบได้เนื่องจากข้อมูลผู้ใช้ทรัพย์สินดังกล่าว " & _
                                " ได้ถูกใช้โดยผู้ใช้ระบบอื่นแล้ว"
                    Case "-2"
                        rMsg = "แก้ไขข้อมูลผู้ใช้ระบบเรียบร้อย"
                End Select
            End If

            g.sendOK(rMsg)

            ' clearForm runs before the reload, so the grid is refilled with the fields already
            ' blank.
            clearForm()
            initialData()

        End If

    End Sub

    ''' <summary>
    ''' Runs the same checkData as save, then asks for confirmation showing the user ID. Only a Yes
    ''' answer goes on to call MD05_CANCEL with the ID and the logged-in admin.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If checkData() = False Then
            Exit Sub
        End If


        If g.sendYesNo("ต้องการลบข้อมูลผู้ใช้ระบบรหัส : " & tbxUserID.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then

            Dim res As Boolean = False

            Dim rMsg As String = String.Empty

            If My.Settings.selectedServer = "SQL Server" Then

                sqlconn.Open()

                Dim tran As SqlClient.SqlTransaction = sqlconn.BeginTransaction
                Try
                    Dim cmd As SqlClient.SqlCommand = sqlconn.CreateCommand
                    cmd.CommandText = "[MD05_CANCEL]"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = tran

                    cmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                    cmd.Parameters.AddWithValue("@P_ADMIN_USER_ID", My.Settings.loginUser)
                    cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output

                    cmd.ExecuteNonQuery()

                    tran.Commit()

                    rMsg = cmd.Parameters("@O_RESULT").Value.ToString.Trim

                    res = True
                Catch ex As Exception
                    res = False
                    tran.Rollback()
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try

            Else

                mysqlconn.Open()

                Dim tran As MySqlTransaction = mysqlconn.BeginTransaction

                Try
                    Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                    cmd.CommandText = "MD05_CANCEL"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = tran

                    cmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                    cmd.Parameters.AddWithValue("?P_ADMIN_USER_ID", My.Settings.loginUser)
                    cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                    cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output


                    cmd.ExecuteNonQuery()

                    rMsg = cmd.Parameters("?O_RESULT").Value.ToString.Trim

                    tran.Commit()
                    res = True
                Catch ex As Exception
                    res = False
                    tran.Rollback()
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
            End If

            If res = True Then

                ' MySQL result codes for delete: 0 deleted, -1 no such system user, -2 the user is
                ' currently logged in and cannot be deleted.
                If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                    Select Case rMsg
                        Case "0"
                            rMsg = "ลบข้อมูลผู้ใช้ระบบเรียบร้อย"
                        Case "-1"
                            rMsg = "ไม่พบข้อมูลผู้ใช้ระบบดังกล่าว"
                        Case "-2"
                            rMsg = "ไม่สามารถลบข้อมูลผู้ใช้ระบบได้เนื่องจากผู้ใช้ระบบดังกล่าวได้ทำการล้อกอินอยู่"
                    End Select
                End If

                g.sendOK(rMsg)
                clearForm()
                initialData()

            End If

        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearForm()
        initialData()
    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure, focusing the field at fault. Open
    ''' password boxes mean a new user, so both passwords must be filled and equal. Otherwise an
    ''' existing user is being edited, and only the asset user and level lookups are checked. For
    ''' example, selecting an existing row locks the passwords, so a blank level fails the level
    ''' check.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxUserID.Text = "" Then
            g.sendError("กรุณากรอก User ID")
            tbxUserID.Focus()
            Return False
        End If
        If tbxPassword.Enabled Then
            If tbxPassword.Text = "" Then
                g.sendError("กรุณากรอกรหัสผ่าน")
                tbxPassword.Focus()
                Return False
            End If

            If tbxPassConfirm.Text = "" Then
                g.sendError("กรุณากรอกยืนยันรหัสผ่าน")
                tbxPassConfirm.Focus()
                Return False
            End If

            If tbxPassword.Text <> tbxPassConfirm.Text Then
                g.sendError("รหัสผ่านและรหัสผ่านยืนยัน ไม่ตรงกัน")
                tbxPassConfirm.Focus()
                Return False
            End If

        Else
            If lkupUser.Text = "" Or lkupUser.EditValue = "" Then
                g.sendError("กรุณาระบุข้อมูลผู้ใช้ทรัพย์สิน")
                lkupUser.Focus()
                Return False
            End If

            If lkupLevel.Text = "" Or lkupLevel.EditValue = "" Then
                g.sendError("กรุณาระบุระดับผู้ใช้งาน")
                lkupLevel.Focus()
                Return False
            End If


        End If

        Return True
    End Function
    ''' <summary>
    ''' Copies the focused row into the fields; the password is never loaded. lkupUser is then
    ''' disabled so an existing system user's asset-user link cannot be changed here, and clearForm
    ''' re-enables it.
    ''' </summary>
    Private Sub getUserInfo()
        tbxUserID.Text = GridView1.GetFocusedRowCellValue("USER_ID").ToString
        lkupUser.EditValue = GridView1.GetFocusedRowCellValue("ASSET_USER_ID").ToString
        lkupLevel.EditValue = GridView1.GetFocusedRowCellValue("LEVEL").ToString
        tbxEmail.Text = GridView1.GetFocusedRowCellValue("EMAIL").ToString
        lkupUser.Enabled = False
    End Sub
    ''' <summary>
    ''' levelTable is cleared first, so calling initialData again rebuilds the three fixed levels
    ''' (0, 1, 2) instead of adding duplicates. The lookup needs at least two defined columns, which
    ''' are bound to LEVEL and DESCRIPTION. Both display and value use the LEVEL code.
    ''' </summary>
    Private Sub fillLkupLevel()
        levelTable.Clear()
        Dim l1 As DataRow = levelTable.NewRow
        l1.Item("LEVEL") = "0"
        l1.Item("DESCRIPTION") = "Administrator"
        levelTable.Rows.Add(l1)

        Dim l2 As DataRow = levelTable.NewRow
        l2.Item("LEVEL") = "1"
        l2.Item("DESCRIPTION") = "System Manager"
        levelTable.Rows.Add(l2)

        Dim l3 As DataRow = levelTable.NewRow
        l3.Item("LEVEL") = "2"
        l3.Item("DESCRIPTION") = "Normal User"
        levelTable.Rows.Add(l3)

        lkupLevel.Properties.DataSource = levelTable

        lkupLevel.Properties.Columns(0).FieldName = "LEVEL"
        lkupLevel.Properties.Columns(1).FieldName = "DESCRIPTION"

        lkupLevel.Properties.DisplayMember = "LEVEL"
        lkupLevel.Properties.ValueMember = "LEVEL"
    End Sub
    ''' <summary>
    ''' Password entry is allowed only when the ID box matches no grid row, or when the grid is
    ''' empty. For example, typing an existing ID locks both boxes and shows the change-password
    ''' button, while a new ID opens the boxes and hides the button.
    ''' </summary>
    Private Sub setPasswordBoxEnable()
        If GridView1.RowCount = 0 Then
            tbxPassword.Enabled = True
            tbxPassConfirm.Enabled = True
            btnChangePass.Visible = False
        Else
            Dim i As Integer
            i = g.findGridItem(GridView1, "USER_ID", tbxUserID.Text)

            If i > -1 Then
                tbxPassword.Enabled = False
                tbxPassConfirm.Enabled = False
                btnChangePass.Visible = True
            Else
                tbxPassword.Enabled = True
                tbxPassConfirm.Enabled = True
                btnChangePass.Visible = False
            End If
        End If

        ' Both password boxes are blanked on every call, including after leaving the ID box, so
        ' passwords should be typed after the ID.
        tbxPassword.Text = ""
        tbxPassConfirm.Text = ""
    End Sub

#Region " Factiliy Method "
    ''' <summary>
    ''' Rebuilds the level list, then fills the grid table and the asset-user lookup over one open
    ''' connection, closing it after both fills.
    ''' </summary>
    Public Sub initialData()

        fillLkupLevel()

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, userSQL, sysUserTable)
            g.fillLookupFromSQL(sqlconn, assetUserSQL, "USER_ID", "FULLNAME", "USER_ID", "USER_ID", lkupUser)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, userMySQL, sysUserTable)
            g.fillLookupFromMySQL(mysqlconn, assetUserMySQL, "USER_ID", "FULLNAME", "USER_ID", "USER_ID", lkupUser)
            mysqlconn.Close()
        End If
    End Sub

    ''' <summary>
    ''' Resets every input and unlocks lkupUser. It ends with setPasswordBoxEnable so the password
    ''' boxes and change-password button match the now-blank ID.
    ''' </summary>
    Public Sub clearForm()
        tbxUserID.Text = ""
        tbxPassword.Text = ""
        tbxPassConfirm.Text = ""
        tbxEmail.Text = ""
        lkupUser.EditValue = Nothing
        lkupLevel.EditValue = Nothing
        lkupUser.Enabled = True
        setPasswordBoxEnable()
    End Sub

#End Region


End Class
