Imports DevExpress
Imports System.Data
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

''' <summary>
''' Lets the user enter, test and save connection details for one MySQL database and one SQL Server
''' database. On load, the eight text boxes are filled from My.Settings. The OK button writes them
''' back, persists them and closes the form. Each test button first checks the required fields, then
''' builds a connection string from the boxes, opens and closes a connection, and reports the
''' outcome through generalClass's sendOK or sendError. Closing the form in any way re-enables the
''' login form.
''' </summary>
Public Class serverSetting
    Dim g As New generalClass
    Private Sub btnMysqlTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMysqlTest.Click
        ' Server, user and database are required, but the password may be blank. The checks stop
        ' at the first empty field, so only one message is shown. Trim is used only for this
        ' check; the untrimmed text goes into the connection string.
        If tbxMySQLServer.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อเซิร์ฟเวอร์สำหรับเชื่อมต่อ MySQL")
            Exit Sub
        End If
        If tbxMySQLUser.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อผู้ใช้สำหรับเชื่อมต่อ MySQL")
            Exit Sub
        End If
        If tbxMySQLDB.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อฐานข้อมูลที่ต้องการใช้งาน")
            Exit Sub
        End If


        ' charset=tis620 fixes the character set used on this connection.
        Dim _CNstring As String = "server=" & tbxMySQLServer.Text & ";" & _
                                  "uid=" & tbxMySQLUser.Text & ";" & _
                                  "pwd=" & tbxMySQLPass.Text & ";" & _
                                  "database=" & tbxMySQLDB.Text & ";" & _
                                  "charset=tis620"

        Dim _Conn As New MySqlConnection
        Dim testResult As Boolean = False

        _Conn.ConnectionString = _CNstring

        Try
            ' Opening and then closing is the whole test, so testResult becomes True only when
            ' Open and Close both complete without throwing.
            _Conn.Open()
            _Conn.Close()

            testResult = True

        Catch ex As Exception
            testResult = False
            ' On failure the user gets two dialogs in a row: the exception text, then the generic
            ' failure message.
            g.sendError(ex.Message)
        Finally
            ' This closes the connection when Open succeeded but a later step threw.
            If _Conn.State = ConnectionState.Open Then
                _Conn.Close()
            End If
        End Try

        If testResult Then
            g.sendOK("Connection successful!")
        Else
            g.sendError("Connection failed!")
        End If
    End Sub

    Private Sub btnSQLTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSQLTest.Click
        If tbxSQLServer.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อเซิร์ฟเวอร์สำหรับเชื่อมต่อ SQL Server")
            Exit Sub
        End If
        If tbxSQLUser.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อผู้ใช้สำหรับเชื่อมต่อ SQL Server")
            Exit Sub
        End If
        If tbxSQLDB.Text.Trim = "" Then
            g.sendError("กรุณากรอกชื่อฐานข้อมูลที่ต้องการใช้งาน")
            Exit Sub
        End If

        ' The server box supplies both workstation id and data source. The string uses SQL Server
        ' authentication (user id and Password), not integrated security.
        Dim _CNstring As String = "workstation id=" & tbxSQLServer.Text & ";" & _
                                  "packet size=4096" & ";" & _
                                  "user id=" & tbxSQLUser.Text & ";" & _
                                  "Password=" & tbxSQLPass.Text & ";" & _
                                  "data source=" & tbxSQLServer.Text & ";" & _
                                  "persist security info=False" & ";" & _
                                  "initial catalog=" & tbxSQLDB.Text

        Dim _Conn As New SqlConnection
        Dim testResult As Boolean = False

        _Conn.ConnectionString = _CNstring

        Try
            _Conn.Open()
            _Conn.Close()

            testResult = True

        Catch ex As Exception
            testResult = False
            g.sendError(ex.Message)
        Finally
            If _Conn.State = ConnectionState.Open Then
                _Conn.Close()
            End If
        End Try

        If testResult Then
            g.sendOK("Connection successful!")
        Else
            g.sendError("Connection failed!")
        End If

    End Sub

    Private Sub serverSetting_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' This runs however the form closes, whether through OK or the window's close box.
        login.Enabled = True
    End Sub

    ''' <summary>
    ''' Nothing is tested before saving, so values that fail a connection test are still stored.
    ''' </summary>
    Private Sub tbnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbnOK.Click
        saveSetting()
        Me.Close()

    End Sub
    Private Sub saveSetting()
        My.Settings.mysqlServer = tbxMySQLServer.Text
        My.Settings.mysqlDB = tbxMySQLDB.Text
        My.Settings.mysqlUser = tbxMySQLUser.Text
        My.Settings.mysqlPassword = tbxMySQLPass.Text

        My.Settings.sqlServer = tbxSQLServer.Text
        My.Settings.sqlDB = tbxSQLDB.Text
        My.Settings.sqlUser = tbxSQLUser.Text
        My.Settings.sqlPassword = tbxSQLPass.Text

        ' Without Save, the assignments above would last only until the application exits.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' This mirrors saveSetting field for field. A new setting must be added to both methods, or it
    ''' will not round-trip.
    ''' </summary>
    Private Sub serverSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbxMySQLServer.Text = My.Settings.mysqlServer
        tbxMySQLDB.Text = My.Settings.mysqlDB
        tbxMySQLUser.Text = My.Settings.mysqlUser
        tbxMySQLPass.Text = My.Settings.mysqlPassword

        tbxSQLServer.Text = My.Settings.sqlServer
        tbxSQLDB.Text = My.Settings.sqlDB
        tbxSQLUser.Text = My.Settings.sqlUser
        tbxSQLPass.Text = My.Settings.sqlPassword
    End Sub
End Class
