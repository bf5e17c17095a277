''' <summary>
''' Lets an operator clear a user's pending login marker in ASSET_SYSTEM_USER on either SQL Server
''' or MySQL, chosen by the selectedServer setting. Load sets the connection string on one of two
''' connection objects. Leaving the user ID box looks up the row and sets canReset to true only when
''' the user exists and LOGIN_FLAG is "*". Save then sets LOGIN_FLAG to NULL for that ID, but only
''' when canReset is set, so a lookup must succeed before Save does anything. Closing the form turns
''' mnuSP03 on main back on.
''' </summary>
Public Class SP03

    ''' <summary>
    ''' Only the connection matching the setting gets a connection string in Load, and each handler
    ''' opens and closes it around one command.
    ''' </summary>
    Private _mysqlconn As New MySql.Data.MySqlClient.MySqlConnection
    Private _sqlconn As New SqlClient.SqlConnection

    Private d As New dbClass
    Private g As New generalClass

    ''' <summary>
    ''' Set only by tbxUserID_Leave and False by default, so Save writes nothing until a lookup has
    ''' found a flagged user.
    ''' </summary>
    Private canReset As Boolean

    Private Sub SP03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        main.mnuSP03.Enabled = True

    End Sub

    Private Sub SP03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The trimmed setting must equal "SQL Server" exactly, so " SQL Server " picks SQL Server
        ' but any other value, even "sql server", picks MySQL.
        If My.Settings.selectedServer.Trim = "SQL Server" Then
            _sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            _mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If

        tbxUserID.Text = ""

    End Sub

    Private Sub tbxUserID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxUserID.Leave

        ' An empty box skips the lookup and leaves canReset unchanged; Save also refuses because
        ' it checks the text itself.
        If tbxUserID.Text = "" Then
            Exit Sub
        End If

        If My.Settings.selectedServer.Trim = "SQL Server" Then

            ' A connection failure and query errors are caught, and the connection is still
            ' closed below.
            Try
                _sqlconn.Open()

                Dim sqlcmd As SqlClient.SqlCommand
                sqlcmd = _sqlconn.CreateCommand()
                sqlcmd.CommandText = "SELECT USER_ID, LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = @USER_ID "
                sqlcmd.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                Dim sqlread As SqlClient.SqlDataReader
                sqlread = sqlcmd.ExecuteReader()

                ' Only the first matching row is read. DBNull.ToString gives "", so a NULL
                ' LOGIN_FLAG fails the "*" test, and the user is reported and not resettable.
                If sqlread.Read Then
                    'found
                    If sqlread.Item("LOGIN_FLAG").ToString <> "*" Then
                        g.sendError("ชื่อผู้ใช้นี้ไม่มีสถานะการเข้าใช้ระบบค้างอยู่")
                        canReset = False
                    Else
                        canReset = True
                    End If
                Else
                    canReset = False
                    g.sendError("ไม่พบชื่อผู้ใช้งานนี้")
                End If

                sqlread.Close()

            Catch ex As Exception

                ' Any failure in opening or querying clears canReset, so a true value from an
                ' earlier lookup cannot carry over to Save.
                canReset = False
                g.sendError(ex.Message)

            End Try
            _sqlconn.Close()

        Else

            ' Same as the SQL Server branch.
            Try
                _mysqlconn.Open()
                Dim sqlcmd As MySql.Data.MySqlClient.MySqlCommand
                sqlcmd = _mysqlconn.CreateCommand()
                sqlcmd.CommandText = "SELECT USER_ID, LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = @USER_ID "
                sqlcmd.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                Dim sqlread As MySql.Data.MySqlClient.MySqlDataReader
                sqlread = sqlcmd.ExecuteReader()

                If sqlread.Read Then
                    'found
                    If sqlread.Item("LOGIN_FLAG").ToString <> "*" Then
                        g.sendError("ชื่อผู้ใช้นี้ไม่มีสถานะการเข้าใช้ระบบค้างอยู่")
                        canReset = False
                    Else
                        canReset = True
                    End If
                Else
                    canReset = False
                    g.sendError("ไม่พบชื่อผู้ใช้งานนี้")
                End If

                sqlread.Close()

            Catch ex As Exception

                canReset = False
                g.sendError(ex.Message)

            End Try

            _mysqlconn.Close()

        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim saveStatus As Boolean = False

        ' Both tests are needed: the text must be non-empty and the last lookup must have
        ' succeeded.
        If tbxUserID.Text <> "" And canReset = True Then
            'update flag 
            If My.Settings.selectedServer.Trim = "SQL Server" Then

                Try
                    _sqlconn.Open()
                    Dim sqlcmd As SqlClient.SqlCommand
                    sqlcmd = _sqlconn.CreateCommand()
                    ' saveStatus becomes true whenever ExecuteNonQuery does not throw, even if no
                    ' row matched the ID.
                    sqlcmd.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = @USER_ID "
                    sqlcmd.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                    sqlcmd.ExecuteNonQuery()

                    saveStatus = True

                Catch ex As Exception
                    g.sendError(ex.Message)
                End Try
                _sqlconn.Close()

            Else

                Try
                    _mysqlconn.Open()
                    Dim sqlcmd As MySql.Data.MySqlClient.MySqlCommand
                    sqlcmd = _mysqlconn.CreateCommand()
                    sqlcmd.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = @USER_ID "
                    sqlcmd.Parameters.AddWithValue("@USER_ID", tbxUserID.Text)
                    sqlcmd.ExecuteNonQuery()

                    saveStatus = True

                Catch ex As Exception
                    g.sendError(ex.Message)
                End Try
                _mysqlconn.Close()


            End If
        End If

        ' The message includes the ID before the box is cleared; with the box empty, a second Save
        ' does nothing until an ID is entered again.
        If saveStatus = True Then
            g.sendOK("ปรับสถานะการเข้าสู่ระบบของผู้ใช้รหัส : " & tbxUserID.Text & " เรียบร้อยแล้ว")
            tbxUserID.Text = ""
        End If

    End Sub
End Class
