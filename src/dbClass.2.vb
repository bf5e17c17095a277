' Builds a connection string from saved application settings for either SQL Server or MySQL. It
' also gives each provider a count-based existence check that runs on the caller's open connection
' inside the caller's transaction. If a check fails, the error goes to generalClass.sendError and
' the check returns False.
Imports System.Data.SqlClient
Imports MySql.Data
Imports MySql.Data.MySqlClient

Public Class dbClass
    Dim sqlconn As SqlConnection
    Dim mysqlconn As MySqlConnection
    Dim g As New generalClass

    Dim _serverType As String
    Dim _server As String
    Dim _database As String
    Dim _user As String
    Dim _password As String

    Public Function getSqlConnectionString() As String
        Dim connString As String = ""
        ' Settings are read again on each call, so a changed setting applies to the next call; any
        ' value other than exactly "SQL Server", even an empty one, yields a MySQL-format string.
        _serverType = My.Settings.selectedServer
        If _serverType = "SQL Server" Then
            _server = My.Settings.sqlServer
            _database = My.Settings.sqlDB
            _user = My.Settings.sqlUser
            _password = My.Settings.sqlPassword
            connString = "workstation id=" & _server & _
                            ";packet size=4096;user id=" & _user & _
                            ";Password=" & _password & _
                            ";data source=" & _server & _
                            ";persist security info=False;initial catalog=" & _database
        Else
            _server = My.Settings.mysqlServer
            _database = My.Settings.mysqlDB
            _user = My.Settings.mysqlUser
            _password = My.Settings.mysqlPassword
            connString = "server=" & _server & ";uid=" & _user & ";pwd=" & _password & ";database=" & _database & ";charset=tis620"
        End If
        Return connString
    End Function

    ''' <summary>
    ''' The caller owns the connection, which must already be open. The command takes the caller's
    ''' transaction, so it runs inside that transaction. Table and field are joined into the SQL
    ''' text, so only the value is passed as a parameter.
    ''' </summary>
    Public Function isExistForSQL(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, ByVal table As String, ByVal field As String, ByVal value As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim sqlcommL As SqlCommand = sqlconnc.CreateCommand
            sqlcommL.CommandText = "SELECT COUNT(" & field & ") FROM " & table & " WHERE " & field & " LIKE @value "
            ' The leading "%" makes LIKE match any field value ending in value, so "01" matches
            ' both "01" and "A01"; "%" or "_" inside value also act as wildcards.
            sqlcommL.Parameters.AddWithValue("@value", "%" & value)
            sqlcommL.Transaction = transac
            Dim rd As SqlDataReader = sqlcommL.ExecuteReader
            If rd.Read() = True Then
                ' Any count of one or more gives True; "" covers a null result.
                If rd.Item(0).ToString = "0" Or rd.Item(0).ToString = "" Then
                    result = False
                Else
                    result = True
                End If
            End If
            ' The reader is closed here so the connection can run further commands.
            rd.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Uses the same counting and suffix-matching logic as isExistForSQL, but through the MySQL
    ''' client types.
    ''' </summary>
    Public Function isExistForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, ByVal table As String, ByVal field As String, ByVal value As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim mysqlcommL As MySqlCommand = mysqlconnc.CreateCommand
            mysqlcommL.CommandText = "SELECT COUNT(" & field & ") FROM " & table & " WHERE " & field & " LIKE @value "
            mysqlcommL.Parameters.AddWithValue("@value", "%" & value)
            mysqlcommL.Transaction = transac
            Dim rd As MySqlDataReader = mysqlcommL.ExecuteReader
            If rd.Read() = True Then
                If rd.Item(0).ToString = "0" Or rd.Item(0).ToString = "" Then
                    result = False
                Else
                    result = True
                End If
            End If
            rd.Close()
        Catch ex As Exception
            g.sendError(ex.Message)
        End Try
        Return result
    End Function
End Class
