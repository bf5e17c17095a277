' Lets an operator clear a user's pending login status in ASSET_SYSTEM_USER, on either SQL Server
' or MySQL as chosen by the selectedServer setting. Loading the form sets the connection string on
' the matching connection. Leaving the user ID box looks the user up and records in canReset
' whether LOGIN_FLAG holds "*". The save button then sets LOGIN_FLAG to NULL only if canReset is
' true, so the lookup must run before saving. Closing the form re-enables the menu item in main.
Imports MySql.Data.MySqlClient
Public Class SP03
    ''' <summary>
    ''' Only one of the two connections gets a connection string on load, and each handler opens and
    ''' closes it around a single query.
    ''' </summary>
    Dim _mysqlconn As New MySqlConnection
    Dim _sqlconn As New SqlClient.SqlConnection
    Dim d As New dbClass
    Dim g As New generalClass
    ''' <summary>
    ''' Set by the user ID lookup and read by the save button; it is true only when the last
    ''' looked-up user exists and has LOGIN_FLAG equal to "*".
    ''' </summary>
    Dim canReset As Boolean

    Private Sub SP03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Turns the menu entry back on so main can open this form again.
        main.mnuSP03.Enabled = True
    End Sub

    Private Sub SP03_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any setting other than "SQL Server" after trimming, including an empty one, goes to
        ' MySQL; each handler repeats the same test.
        If My.Settings.selectedServer.Trim = "SQL Server" Then
            _sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            _mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If
        tbxUserID.Text = ""
    End Sub

    Private Sub tbxUserID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxUserID.Leave
        ' An empty box skips the lookup and leaves canReset as it was; save still refuses an empty
        ' ID.
        If tbxUserID.Text = "" Then
            Exit Sub
        End If

        If My.Settings.selectedServer.Trim = "SQL Server" Then
            Try
                _sqlconn.Open()
                Dim _sqlcomm As SqlClient.SqlCommand = _sqlconn.CreateCommand
                _sqlcomm.CommandText = "SELECT USER_ID, LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = @USER_ID "
                _sqlcomm.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                Dim _reader As SqlClient.SqlDataReader

                _reader = _sqlcomm.ExecuteReader
                If _reader.Read Then
                    ' The flag is compared as text, so a NULL column becomes "" and counts as not
                    ' pending. For example, "*" allows the reset, while "" or NULL shows an error.
                    If _reader.Item("LOGIN_FLAG").ToString <> "*" Then
                        g.sendError("ชื่อผู้ใช้นี้ไม่มีสถานะการเข้าใช้ระบบค้างอยู่")
                        canReset = False
                    Else
                        canReset = True
                    End If
                Else
                    ' No matching row means the ID does not exist.
                    canReset = False
                    g.sendError("ไม่พบชื่อผู้ใช้งานนี้")
                End If
                _reader.Close()
            Catch ex As Exception
                ' Any connection or query error also blocks the reset.
                canReset = False
                g.sendError(ex.Message)
            End Try
            ' Sits after the Try so the connection is closed whether or not the lookup failed.
            _sqlconn.Close()
        Else
            Try
                _mysqlconn.Open()
                Dim _mysqlcomm As MySqlCommand = _mysqlconn.CreateCommand
                _mysqlcomm.CommandText = "SELECT USER_ID, LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = @USER_ID "
                _mysqlcomm.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                Dim _reader As MySqlDataReader

                _reader = _mysqlcomm.ExecuteReader
                If _reader.Read Then
                    If _reader.Item("LOGIN_FLAG").ToString <> "*" Then
                        g.sendError("ชื่อผู้ใช้นี้ไม่มีสถานะการเข้าใช้ระบบค้างอยู่")
                        canReset = False
                    Else
                        canReset = True
                    End If
                Else
                    canReset = False
                    g.sendError("ไม่พบชื่อผู้ใช้งานนี้")
                End If
                _reader.Close()
            Catch ex As Exception
                canReset = False
                g.sendError(ex.Message)
            End Try
            _mysqlconn.Close()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim R As Boolean = False
        ' And evaluates both sides; both must hold, so an ID typed without a successful lookup is
        ' ignored.
        If tbxUserID.Text <> "" And canReset = True Then
            If My.Settings.selectedServer.Trim = "SQL Server" Then

                Try
                    _sqlconn.Open()
                    Dim _sqlcomm As SqlClient.SqlCommand = _sqlconn.CreateCommand
                    ' Clearing the flag to NULL makes a later lookup of the same ID report it as
                    ' not pending.
                    _sqlcomm.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = @USER_ID "
                    _sqlcomm.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                    _sqlcomm.ExecuteNonQuery()

                    ' Reached only if the update threw nothing; R does not depend on how many rows
                    ' were affected.
                    R = True
                Catch ex As Exception
                    g.sendError(ex.Message)
                End Try

                _sqlconn.Close()
            Else

                Try
                    _mysqlconn.Open()
                    Dim _mysqlcomm As MySqlCommand = _mysqlconn.CreateCommand
                    _mysqlcomm.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = @USER_ID "
                    _mysqlcomm.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                    _mysqlcomm.ExecuteNonQuery()

                    R = True
                Catch ex As Exception
                    g.sendError(ex.Message)
                End Try

                _mysqlconn.Close()
            End If
        End If

        ' On success the box is cleared, but canReset keeps its value until the next lookup.
        If R Then
            g.sendOK("ปรับสถานะการเข้าสู่ระบบของผู้ใช้รหัส : " & tbxUserID.Text & " เรียบร้อยแล้ว")
            tbxUserID.Text = ""
        End If
    End Sub
End Class
