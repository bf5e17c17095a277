' A Windows form for maintaining login accounts: it lists system users joined to their linked
' asset users in a grid, loads a picked row into editors, and saves or cancels accounts through
' the MD05_SAVE and MD05_CANCEL stored procedures. Every database step branches on
' My.Settings.selectedServer and uses either the SQL Server or the MySQL connection, opening it
' per operation and closing it afterwards. Load sets the connection string, fills the grid and
' lookups with initialData, then resets the editors with clearForm. setPasswordBoxEnable decides
' from the grid whether the typed ID is new or existing, and checkData relies on that decision to
' choose which fields to require.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class MD05

    ''' <summary>
    ''' Only one of these two connections gets a connection string in Load, picked by
    ''' selectedServer; each operation opens it and closes it again.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' LAST_LOGIN is built as "dd/mm/yyyy , hh:mm". The LEFT JOIN keeps system users with no linked
    ''' asset user, and CONCAT_WS skips NULL arguments, so FULLNAME comes out empty rather than
    ''' NULL.
    ''' </summary>
    Dim userMySQL As String = "SELECT S.USER_ID, S.PASSWORD, S.LEVEL, S.EMAIL,  S.LOGIN_FLAG, S.CANCEL_FLAG, CONCAT(DATE_FORMAT(S.LAST_LOGIN, '%d/%m/%Y'), ' , ', DATE_FORMAT(S.LAST_LOGIN, '%H:%i')) LAST_LOGIN,  S.ASSET_USER_ID, " & _
                          "CONCAT_WS(' ',U.USER_FIRSTNAME ,U.USER_LASTNAME) FULLNAME " & _
                          " FROM ASSET_SYSTEM_USER S LEFT JOIN ASSET_USER U ON S.ASSET_USER_ID = U.USER_ID " & _
                          " ORDER BY S.USER_ID ASC"

    ''' <summary>
    ''' Returns the same column names as the MySQL query so the grid binds the same way on both
    ''' servers. Style 103 gives dd/mm/yyyy and style 108 gives hh:mi:ss, so seconds show here but
    ''' not on MySQL. The names are joined with two spaces.
    ''' </summary>
    Dim userSQL As String = "SELECT S.USER_ID, S.PASSWORD, S.LEVEL, S.EMAIL,  S.LOGIN_FLAG, S.CANCEL_FLAG, CONVERT(VARCHAR(10), S.LAST_LOGIN, 103) + ' , ' + CONVERT(VARCHAR(10), S.LAST_LOGIN, 108) LAST_LOGIN,  S.ASSET_USER_ID, " & _
                              "U.USER_FIRSTNAME + '  ' + U.USER_LASTNAME FULLNAME " & _
                              " FROM ASSET_SYSTEM_USER S LEFT JOIN ASSET_USER U ON S.ASSET_USER_ID = U.USER_ID " & _
                              " ORDER BY S.USER_ID ASC"

    Dim assetUserSQL As String = "SELECT USER_ID, USER_FIRSTNAME + '  ' + USER_LASTNAME FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"
    ''' <summary>
    ''' The MySQL lookup joins names with a single space, while the SQL Server query above uses two.
    ''' </summary>
    Dim assetUserMySQL As String = "SELECT USER_ID, CONCAT_WS(' ', USER_FIRSTNAME, USER_LASTNAME) FULLNAME FROM ASSET_USER ORDER BY USER_ID ASC"

    Private Sub MD05_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns this menu item back on when the form closes.
        main.mnuSysUserMng.Enabled = True
        g.enableAllMenu()
    End Sub

    Private Sub MD05_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The string comparison must match the setting exactly. Any other value, such as "MySQL",
        ' takes the MySQL branch.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        Me.Icon = main.Icon

        ' initialData runs before clearForm, so setPasswordBoxEnable sees the filled grid when it
        ' decides whether the password boxes are open.
        initialData()
        clearForm()

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Both conditions are always evaluated because And does not short-circuit. Rows are loaded
        ' only when exactly one row is selected.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim rowIndex As Integer = GridView1.GetSelectedRows(0)

            If rowIndex > -1 Then
                getUserInfo()
            Else
                clearForm()
            End If
        End If

        ' Runs on every focus change and clears both password boxes, so a half-typed password is
        ' lost.
        setPasswordBoxEnable()
    End Sub

    Private Sub tbxUserID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxUserID.Leave
        If tbxUserID.Text = "" Then
            Exit Sub
        End If

        ' A typed ID that exists in the grid loads that user's data. An unknown ID clears the
        ' other fields but keeps the ID, so a new account can be entered. For example, an ID not
        ' in the grid leaves the password boxes enabled.
        Dim foundID As Integer = g.findGridItem(GridView1, "USER_ID", tbxUserID.Text)
        If foundID > -1 Then
            getUserInfo()
            GridView1.FocusedRowHandle = foundID
        Else
            ' clearForm empties tbxUserID, so the typed ID is kept here and put back afterwards.
            Dim tmp As String = tbxUserID.Text
            clearForm()
            tbxUserID.Text = tmp
        End If

        setPasswordBoxEnable()
    End Sub

    Private Sub btnChangePass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePass.Click
        Dim sp As New SP01
        ' Password changes for existing users go through SP01, which gets the focused row's user
        ' ID and asset user ID.
        sp.setVariable(GridView1.GetFocusedRowCellValue("USER_ID").ToString, GridView1.GetFocusedRowCellValue("ASSET_USER_ID").ToString)
        sp.Show()

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'ตรวจสอบความถูกต้องของข้อมูล
        If Not checkData() Then
            Exit Sub
        End If

        ' result is set to True only when the procedure runs and the commit succeeds. Only then
        ' does the form show the message and reload.
        Dim resultMsg As String
        Dim result As Boolean = False
        resultMsg = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            ' The connection is opened before BeginTransaction, and Finally closes it whether the
            ' command succeeds or fails.
            sqlconn.Open()
            Dim trans As SqlTransaction
            trans = sqlconn.BeginTransaction
            Try
                Dim cmd As SqlCommand
                cmd = sqlconn.CreateCommand
                cmd.CommandText = "[MD05_SAVE]"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = trans
                cmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                cmd.Parameters.AddWithValue("@P_PASSWORD", tbxPassword.Text.Trim)
                ' lkupLevel.Text holds the level code "0", "1" or "2", because fillLkupLevel makes
                ' LEVEL both the display and the value member.
                cmd.Parameters.AddWithValue("@P_LEVEL", lkupLevel.Text.Trim)
                cmd.Parameters.AddWithValue("@P_ASSET_USER_ID", lkupUser.Text.Trim)
                cmd.Parameters.AddWithValue("@P_EMAIL", tbxEmail.Text.Trim)
                cmd.Parameters.AddWithValue("@P_ADMIN_USER", My.Settings.loginUser)
                'Return Value
                cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                trans.Commit()
                resultMsg = cmd.Parameters("@O_RESULT").Value.ToString.Trim
                result = True
            Catch ex As Exception
                result = False
                ' Any failure rolls back, shows the error, and leaves the editors untouched so the
                ' user can correct them and retry.
                trans.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else ' For MySQL
            mysqlconn.Open()
            Dim trans As MySqlTransaction
            trans = mysqlconn.BeginTransaction
            Try
                Dim cmd As MySqlCommand
                cmd = mysqlconn.CreateCommand
                cmd.CommandText = "MD05_SAVE"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = trans
                cmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                cmd.Parameters.AddWithValue("?P_PASSWORD", tbxPassword.Text.Trim)
                cmd.Parameters.AddWithValue("?P_LEVEL", lkupLevel.Text.Trim)
                cmd.Parameters.AddWithValue("?P_ASSET_USER_ID", lkupUser.Text.Trim)
                cmd.Parameters.AddWithValue("?P_EMAIL", tbxEmail.Text.Trim)
                cmd.Parameters.AddWithValue("?P_ADMIN_USER", My.Settings.loginUser)
                'Return Value
                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                ' Here the output is read before the commit. The SQL Server branch reads it after
                ' the commit; either way the value is already filled by ExecuteNonQuery.
                resultMsg = cmd.Parameters("?O_RESULT").Value.ToString.Trim
                trans.Commit()
                result = True
            Catch ex As Exception
                result = False
                trans.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        If result Then
            ' Only MySQL returns numeric codes that get mapped to messages. For example, "-1"
            ' becomes the message that the asset user is already used by another system user. SQL
            ' Server output, or any code not listed, is shown as returned.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case resultMsg
                    Case "0"
                        resultMsg = "เพิ่มข้อมูลผู้ใช้ระบบเรียบร้อย"
                    Case "-1"
                        resultMsg = "ระบบไม่สามารถเพิ่มข้อมูลผู้ใช้ระบบได้เนื่องจากข้อมูลผู้ใช้ทรัพย์สินดังกล่าว  ได้ถูกใช้โดยผู้ใช้ระบบอื่นแล้ว"
                    Case "-2"
                        resultMsg = "แก้ไขข้อมูลผู้ใช้ระบบเรียบร้อย"
                End Select
            End If

            g.sendOK(resultMsg)
            ' The editors are cleared before the grid is reloaded, and the reload brings in the
            ' saved or updated row.
            clearForm()
            initialData()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'ตรวจสอบความถูกต้องของข้อมูล
        If Not checkData() Then
            Exit Sub
        End If

        'ถามก่อนว่าต้องการลบหรือไม่
        If g.sendYesNo("ต้องการลบข้อมูลผู้ใช้ระบบรหัส : " + tbxUserID.Text + " หรือไม่?") = DialogResult.Yes Then

            Dim resultMsg As String
            Dim result As Boolean = False
            resultMsg = String.Empty

            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Dim trans As SqlTransaction
                trans = sqlconn.BeginTransaction
                Try
                    Dim cmd As SqlCommand
                    cmd = sqlconn.CreateCommand
                    ' MD05_CANCEL follows the same transaction, output-parameter and rollback
                    ' pattern as the save. The administrator is passed here as @P_ADMIN_USER_ID
                    ' instead of @P_ADMIN_USER.
                    cmd.CommandText = "[MD05_CANCEL]"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = trans
                    cmd.Parameters.AddWithValue("@P_USER_ID", tbxUserID.Text.Trim)
                    cmd.Parameters.AddWithValue("@P_ADMIN_USER_ID", My.Settings.loginUser)
                    'Return Value
                    cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                    cmd.ExecuteNonQuery()
                    trans.Commit()
                    resultMsg = cmd.Parameters("@O_RESULT").Value.ToString.Trim
                    result = True
                Catch ex As Exception
                    result = False
                    trans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            Else ' For MySQL
                mysqlconn.Open()
                Dim trans As MySqlTransaction
                trans = mysqlconn.BeginTransaction
                Try
                    Dim cmd As MySqlCommand
                    cmd = mysqlconn.CreateCommand
                    cmd.CommandText = "MD05_CANCEL"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = trans
                    cmd.Parameters.AddWithValue("?P_USER_ID", tbxUserID.Text.Trim)
                    cmd.Parameters.AddWithValue("?P_ADMIN_USER_ID", My.Settings.loginUser)
                    'Return Value
                    cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                    cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                    cmd.ExecuteNonQuery()
                    resultMsg = cmd.Parameters("?O_RESULT").Value.ToString.Trim
                    trans.Commit()
                    result = True
                Catch ex As Exception
                    result = False
                    trans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
            End If

            If result Then
                ' The MySQL codes for cancelling are 0 for deleted, -1 for user not found, and -2
                ' for a user who is currently logged in.
                If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                    Select Case resultMsg
                        Case "0"
                            resultMsg = "ลบข้อมูลผู้ใช้ระบบเรียบร้อย"
                        Case "-1"
                            resultMsg = "ไม่พบข้อมูลผู้ใช้ระบบดังกล่าว"
                        Case "-2"
                            resultMsg = "ไม่สามารถลบข้อมูลผู้ใช้ระบบได้เนื่องจากผู้ใช้ระบบดังกล่าวได้ทำการล้อกอินอยู่"
                    End Select
                End If

                g.sendOK(resultMsg)
                clearForm()
                initialData()
            End If

        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Resets the editors and then re-reads the grid and lookups from the database.
        clearForm()
        initialData()
    End Sub

    'ตรวจสอบความถูกต้องของข้อมูล
    Private Function checkData() As Boolean

        ' Checks stop at the first failure and focus the field at fault. The enabled state of the
        ' password box, set by setPasswordBoxEnable, chooses the rule set. A new user needs
        ' matching password and confirmation. An existing user needs an asset user and a level
        ' instead.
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
            ' Each field counts as missing if either its displayed text or its edit value is
            ' empty.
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

    'ดึงข้อมูลผู้ใช้ระบบ และแสดงใน Text Box
    Private Sub getUserInfo()
        ' Copies the focused row into the editors. DBNull.ToString returns an empty string, so a
        ' user with no email gets an empty box.
        tbxUserID.Text = GridView1.GetFocusedRowCellValue("USER_ID").ToString
        lkupUser.EditValue = GridView1.GetFocusedRowCellValue("ASSET_USER_ID").ToString
        lkupLevel.EditValue = GridView1.GetFocusedRowCellValue("LEVEL").ToString
        tbxEmail.Text = GridView1.GetFocusedRowCellValue("EMAIL").ToString

        ' The asset user link is locked while an existing user is shown, and clearForm unlocks it
        ' again.
        lkupUser.Enabled = False
    End Sub

    'เติมข้อมูลระดับ
    Private Sub fillLkupLevel()
        ' The three level rows are rebuilt on every initialData call. Clearing first stops them
        ' from piling up into duplicates.
        levelTable.Clear()

        Dim rowAdminstrator As DataRow = levelTable.NewRow
        rowAdminstrator("LEVEL") = "0"
        rowAdminstrator("DESCRIPTION") = "Administrator"
        levelTable.Rows.Add(rowAdminstrator)

        Dim rowSystemManager As DataRow = levelTable.NewRow
        rowSystemManager("LEVEL") = "1"
        rowSystemManager("DESCRIPTION") = "System Manager"
        levelTable.Rows.Add(rowSystemManager)

        Dim rowUser As DataRow = levelTable.NewRow
        rowUser("LEVEL") = "2"
        rowUser("DESCRIPTION") = "Normal User"
        levelTable.Rows.Add(rowUser)

        'แสดงข้อมูลใน LookUp Edit
        lkupLevel.Properties.DataSource = levelTable
        ' The lookup must already have at least two columns for these indexes to work.
        lkupLevel.Properties.Columns(0).FieldName = "LEVEL"
        lkupLevel.Properties.Columns(1).FieldName = "DESCRIPTION"
        lkupLevel.Properties.DisplayMember = "LEVEL"
        lkupLevel.Properties.ValueMember = "LEVEL"

    End Sub

    'ตรวจสอบเพื่อเปิดปิดการใส่ข้อมูลรหัสผ่าน
    Private Sub setPasswordBoxEnable()
        ' An empty grid means any ID is new. Otherwise a found ID closes the password boxes and
        ' shows the change-password button, since password changes for existing users go through
        ' SP01.
        If GridView1.RowCount = 0 Then
            tbxPassword.Enabled = True
            tbxPassConfirm.Enabled = True
            btnChangePass.Visible = False
        Else
            'ตรวจสอบว่าเป็นผู้ใช้ระบบเก่าหรือเพิ่มใหม่
            Dim foundID As Integer = g.findGridItem(GridView1, "USER_ID", tbxUserID.Text)
            If foundID > -1 Then 'ถ้าเป็นผู้ใช้ระบบเดิม
                tbxPassword.Enabled = False
                tbxPassConfirm.Enabled = False
                btnChangePass.Visible = True
            Else 'ถ้าเป็นผู้ใช้ระบบใหม่
                tbxPassword.Enabled = True
                tbxPassConfirm.Enabled = True
                btnChangePass.Visible = False
            End If
        End If

        ' Both boxes are cleared whatever the branch, so a password never carries over from one
        ' user to another.
        tbxPassword.Text = ""
        tbxPassConfirm.Text = ""
    End Sub

    'กำหนดข้อมูลเริ่มต้น
    Public Sub initialData()
        'เติมข้อมูลระดับ
        fillLkupLevel()

        'ค้นหาข้อมูลผู้ใช้ระบบเพื่อแสดงใน Grid
        '-------- ถ้าเป็น SQL Server -------
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            ' sysUserTable feeds the grid, and the lookup is filled from the asset user list over
            ' the same open connection.
            g.fillDataTableForSQL(sqlconn, userSQL, sysUserTable)
            g.fillLookupFromSQL(sqlconn, assetUserSQL, "USER_ID", "FULLNAME", "USER_ID", "USER_ID", lkupUser)
            sqlconn.Close()
        Else
            '-------- ถ้าเป็น MySQL -------
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, userMySQL, sysUserTable)
            g.fillLookupFromMySQL(mysqlconn, assetUserMySQL, "USER_ID", "FULLNAME", "USER_ID", "USER_ID", lkupUser)
            mysqlconn.Close()
        End If
    End Sub
    'เคลียร์หน้าจอ
    Public Sub clearForm()
        ' tbxUserID is emptied before setPasswordBoxEnable runs. When the grid has rows, the empty
        ' ID normally isn't found, which leaves the password boxes enabled for a new entry.
        tbxUserID.Text = ""
        tbxPassword.Text = ""
        tbxPassConfirm.Text = ""
        tbxEmail.Text = ""
        lkupUser.Enabled = True
        setPasswordBoxEnable()
    End Sub

End Class
