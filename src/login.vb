Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.IO

Public Class login
    ''' <summary>
    ''' Set to the DATABASE value of the chosen row only on the SQL Server path, and that happens
    ''' whether or not the login succeeds; the MySQL path never assigns it.
    ''' </summary>
    Public CFDatabase
    ''' <summary>
    ''' Shared helper used here for error messages, for the list of database indices read from the
    ''' config, and for locking menus by user level.
    ''' </summary>
    Dim g As New generalClass()

    'ConfigLoader
    Dim iniPath As String = "ServerConfig.ini"
    ''' <summary>
    ''' Reads the same ServerConfig.ini that iniPath names, but relative to the working directory;
    ''' login_Load uses it for DATABASE_COUNT and every DATABASE_nn section.
    ''' </summary>
    Dim objIniFile As New IniFile(".\ServerConfig.ini")

    ''' <summary>
    ''' End stops the whole application at once, not just this form.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End
    End Sub

    ''' <summary>
    ''' This form is disabled while the settings window is open; Show is modeless, so the handler
    ''' returns at once.
    ''' </summary>
    Private Sub btnLoginConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoginConfig.Click
        Dim frmServerSetting As New serverSetting
        Me.Enabled = False
        frmServerSetting.Show()
    End Sub

    'login button
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        ' Checks run in order (user ID, then password, then server), and the first empty field
        ' gets an error and focus; loadSetting runs only when all three are filled.
        If tbxUserID.Text = "" Then
            g.sendError("กรุณากรอก User ID")
            tbxUserID.Focus()
            Exit Sub
        End If
        If tbxPassword.Text = "" Then
            g.sendError("กรุณากรอก Password")
            tbxPassword.Focus()
            Exit Sub
        End If
        ' Only the server text is trimmed, so a server made of spaces counts as empty, while a
        ' user ID or password of spaces passes this check.
        If lkupServer.Text.Trim = "" Then
            g.sendError("กรุณาเลือก Server")
            lkupServer.Focus()
            Exit Sub
        End If
        loadSetting()

    End Sub

    ''' <summary>
    ''' Finds the chosen server row, connects by its TYPE, checks the user's password, stamps the
    ''' login, writes connection settings, and on success closes this form and shows main.
    ''' </summary>
    Private Sub loadSetting()
        Dim userLevel As String = ""

        Dim mainForm As New main

        ' Starts as False and stays False if no server row matches or if opening the connection or
        ' reading throws.
        Dim login As Boolean

        Dim datasource As String

        Dim sqlServerString As String
        Dim sqlServerLogin As SqlConnection
        Dim sqlServerReader As SqlDataReader
        Dim sqlServerCommand As SqlCommand
        Dim sqlServerCommand2 As SqlCommand

        Dim mysqlString As String
        Dim mysqlServerLogin As MySqlConnection
        Dim mysqlServerReader As MySqlDataReader
        Dim mysqlServerCommand As MySqlCommand
        Dim mysqlServerCommand2 As MySqlCommand

        Dim loginUserID As String = String.Empty

        datasource = ""

        ' Quotes are doubled for the DataTable filter, e.g. O'Brien becomes DESCRIPTION =
        ' 'O''Brien'; if several rows share a description, only the first is used.
        Dim ServerFound() As DataRow = serverTable.Select("DESCRIPTION = '" & Convert.ToString(lkupServer.EditValue).Replace("'", "''") & "'", "")

        ' With no matching row neither branch runs, login stays False, and the method ends
        ' silently after saving settings.
        If ServerFound.Length > 0 Then
            ' cmbServer carries the TYPE value, and any type other than exactly "SQL Server" takes
            ' the MySQL branch.
            cmbServer.EditValue = ServerFound(0).Item("TYPE").ToString.Trim
            If cmbServer.Text = "SQL Server" Then
                sqlServerLogin = New SqlConnection
                ' Host, user and database all come from the chosen row, and the DATASOURCE value
                ' is also sent as the workstation id.
                sqlServerString = _
                          "workstation id=" & ServerFound(0).Item("DATASOURCE").ToString.Trim & _
                          ";packet size=4096;user id=" & ServerFound(0).Item("SQLUSER").ToString.Trim & _
                          ";Password=YOUR_PASSWORD" & _
                          ";data source=" & ServerFound(0).Item("DATASOURCE").ToString.Trim & _
                          ";persist security info=False;initial catalog=" & ServerFound(0).Item("DATABASE").ToString.Trim
                sqlServerLogin.ConnectionString = sqlServerString

                Try
                    sqlServerLogin.Open()
                    sqlServerCommand = sqlServerLogin.CreateCommand
                    ' Only the first matching row is read.
                    sqlServerCommand.CommandText = "SELECT USER_ID, PASSWORD, [LEVEL] FROM ASSET_SYSTEM_USER WHERE USER_ID = @USER_ID"
                    sqlServerCommand.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                    sqlServerReader = sqlServerCommand.ExecuteReader
                    If sqlServerReader.Read Then
                        ' Plain string equality, so case and surrounding spaces must match
                        ' exactly.
                        If sqlServerReader.Item("PASSWORD").ToString = tbxPassword.Text Then
                            loginUserID = sqlServerReader.Item("USER_ID").ToString
                            userLevel = sqlServerReader.Item("LEVEL").ToString
                            login = True
                        Else
                            g.sendError("รหัสผ่านไม่ถูกต้อง")
                            tbxPassword.Focus()
                            login = False
                        End If
                    Else
                        g.sendError("ไม่พบผู้ใช้งานที่ระบุ")
                        tbxUserID.Focus()
                        login = False
                    End If
                    ' The reader must be closed before the UPDATE runs on the same connection,
                    ' since a SqlConnection allows one open reader by default.
                    sqlServerReader.Close()
                    If login Then
                        ' Marks the user with the server clock and LOGIN_FLAG '*', keyed on the
                        ' USER_ID read from the table rather than the typed text.
                        sqlServerCommand2 = sqlServerLogin.CreateCommand
                        sqlServerCommand2.CommandText = "UPDATE ASSET_SYSTEM_USER SET LAST_LOGIN = GETDATE(), LOGIN_FLAG = '*' WHERE USER_ID = @USER_ID"
                        sqlServerCommand2.Parameters.AddWithValue("@USER_ID", loginUserID)
                        sqlServerCommand2.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    ' If the exception comes from the UPDATE, login is already True and the login
                    ' still goes ahead after the message.
                    g.sendError(ex.Message)
                Finally
                    ' Runs on every path, including after an exception.
                    sqlServerLogin.Close()
                End Try
                ' These settings are written even after a failed login and are saved below.
                My.Settings.sqlServer = ServerFound(0).Item("DATASOURCE").ToString.Trim
                My.Settings.sqlDB = ServerFound(0).Item("DATABASE").ToString.Trim
                My.Settings.sqlUser = ServerFound(0).Item("SQLUSER").ToString.Trim
                My.Settings.sqlPassword = "YOUR_PASSWORD"

                CFDatabase = ServerFound(0).Item("DATABASE").ToString.Trim
            Else
                mysqlServerLogin = New MySqlConnection
                mysqlString = _
                    "server=" & ServerFound(0).Item("DATASOURCE").ToString.Trim & _
                    ";uid=" & ServerFound(0).Item("SQLUSER").ToString.Trim & _
                    ";pwd=YOUR_PASSWORD" & _
                    ";database=" & ServerFound(0).Item("DATABASE").ToString.Trim & _
                    ";charset=utf8"

                mysqlServerLogin.ConnectionString = mysqlString
                Try
                    mysqlServerLogin.Open()
                    mysqlServerCommand = mysqlServerLogin.CreateCommand
                    ' MySQL uses ?-prefixed parameters and an unbracketed LEVEL column; otherwise
                    ' the flow mirrors the SQL Server branch.
                    mysqlServerCommand.CommandText = "SELECT USER_ID, PASSWORD, LEVEL FROM ASSET_SYSTEM_USER WHERE USER_ID = ?USER_ID"
                    mysqlServerCommand.Parameters.AddWithValue("?USER_ID", tbxUserID.Text)
                    mysqlServerReader = mysqlServerCommand.ExecuteReader
                    If mysqlServerReader.Read Then
                        If mysqlServerReader.Item("PASSWORD").ToString = tbxPassword.Text Then
                            loginUserID = mysqlServerReader.Item("USER_ID").ToString
                            userLevel = mysqlServerReader.Item("LEVEL").ToString
                            login = True
                        Else
                            g.sendError("รหัสผ่านไม่ถูกต้อง")
                            tbxPassword.Focus()
                            login = False
                        End If
                    Else
                        g.sendError("ไม่พบผู้ใช้งานที่ระบุ")
                        tbxUserID.Focus()
                        login = False
                    End If
                    mysqlServerReader.Close()
                    If login Then
                        mysqlServerCommand2 = mysqlServerLogin.CreateCommand
                        mysqlServerCommand2.CommandText = "UPDATE ASSET_SYSTEM_USER SET LAST_LOGIN = NOW(), LOGIN_FLAG = '*' WHERE USER_ID = ?USER_ID"
                        mysqlServerCommand2.Parameters.AddWithValue("?USER_ID", loginUserID)
                        mysqlServerCommand2.ExecuteNonQuery()
                    End If
                Catch ex As Exception
                    g.sendError(ex.Message)
                Finally
                    mysqlServerLogin.Close()
                End Try
                My.Settings.mysqlServer = ServerFound(0).Item("DATASOURCE").ToString.Trim
                My.Settings.mysqlDB = ServerFound(0).Item("DATABASE").ToString.Trim
                My.Settings.mysqlUser = ServerFound(0).Item("SQLUSER").ToString.Trim
                My.Settings.mysqlPassword = "YOUR_PASSWORD"
            End If
        End If
        ' Saved whatever the outcome, so a failed attempt still keeps the last chosen server's
        ' connection values.
        My.Settings.Save()
        If login Then
            ' User, server type and level are stored after the close request and saved a second
            ' time.
            Me.Close()
            My.Settings.loginUser = loginUserID
            My.Settings.selectedServer = cmbServer.Text
            My.Settings.userLevel = userLevel
            My.Settings.Save()

            Dim connectionPath As String = String.Empty
            ' Builds the status text from whichever settings group matches the type, e.g. "Server
            ' : srv1, Database : ASSET, User : admin".
            If My.Settings.selectedServer = "SQL Server" Then
                connectionPath &= _
                        "Server : " & My.Settings.sqlServer & _
                        ", Database : " & My.Settings.sqlDB & _
                        ", User : " & My.Settings.loginUser
            Else
                connectionPath &= _
                       "Server : " & My.Settings.mysqlServer & _
                       ", Database : " & My.Settings.mysqlDB & _
                       ", User : " & My.Settings.loginUser
            End If
            ' Uses the default instance main; the local mainForm created above is not what gets
            ' shown.
            main.lblStatus.Caption = connectionPath

            ' Menus are locked for the stored level before main appears.
            Call g.lockMenu(My.Settings.userLevel)
            main.Show()
        End If

    End Sub

    ''' <summary>
    ''' Enter in the password box goes through the same validation as clicking the button.
    ''' </summary>
    Private Sub tbxPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbxPassword.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Call btnLogin_Click(btnLogin, EventArgs.Empty)
        End If
    End Sub


    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = main.Icon
        LblVersion.Text = "Version : " & Application.ProductVersion

        Dim list As ArrayList

        Dim TotalCount As Integer

        ''Load config from file
        list = g.ConfigLoader(iniPath)
        ' Defaults to 5 when the key is missing; Val gives 0 for non-numeric text, so the loop
        ' below then adds no rows.
        TotalCount = Val(objIniFile.GetString("GENERAL", "DATABASE_COUNT", "5"))

        Dim row As DataRow
        ' Cleared first so that loading again does not duplicate rows.
        serverTable.Clear()

        ''If record 0 then load all. Otherwise, read only in ArrayList
        If list.Count = 0 Then
            ' The format "00" pads the index, so 3 becomes "03" and 12 stays "12"; a missing
            ' section still adds a row with empty fields.
            For index As Integer = 1 To TotalCount
                row = serverTable.NewRow()
                row.Item("DESCRIPTION") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "DESCRIPTION", "")
                row.Item("IPFORMAT") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "IPFORMAT", "")
                row.Item("DATASOURCE") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "DATASOURCE", "")
                row.Item("DATABASE") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "DATABASE", "")
                row.Item("SQLUSER") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "SQLUSER", "")
                row.Item("TYPE") = objIniFile.GetString("DATABASE_" & index.ToString("00"), "TYPE", "")
                serverTable.Rows.Add(row)
            Next
        Else

            ' Each list element is converted to Integer before padding.
            For Each item As Integer In list

                row = serverTable.NewRow()
                row.Item("DESCRIPTION") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "DESCRIPTION", "")
                row.Item("IPFORMAT") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "IPFORMAT", "")
                row.Item("DATASOURCE") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "DATASOURCE", "")
                row.Item("DATABASE") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "DATABASE", "")
                row.Item("SQLUSER") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "SQLUSER", "")
                row.Item("TYPE") = objIniFile.GetString("DATABASE_" & item.ToString("00"), "TYPE", "")
                serverTable.Rows.Add(row)
            Next
        End If

        Try
            lkupServer.Properties.DataSource = serverTable

            ' Assumes the lookup already has at least two columns; an exception here is shown as a
            ' message and loading continues.
            lkupServer.Properties.Columns(0).FieldName = "TYPE"
            lkupServer.Properties.Columns(1).FieldName = "DESCRIPTION"
            lkupServer.Properties.DisplayMember = "DESCRIPTION"
            ' DESCRIPTION as the value member makes EditValue the description text that
            ' loadSetting filters on.
            lkupServer.Properties.ValueMember = "DESCRIPTION"
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try


        ' Preselects the first server so the server check passes without a manual choice.
        If serverTable.Rows.Count > 0 Then
            lkupServer.EditValue = serverTable.Rows.Item(0).Item("DESCRIPTION").ToString
        End If

        lkupServer.ClosePopup()

    End Sub

End Class
