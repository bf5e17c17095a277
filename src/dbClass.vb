' Builds the database connection string from user settings and checks whether a value already
' exists in a table column, with one version for SQL Server and one for MySQL. The caller opens
' the connection and any transaction and passes them in. Each check runs inside that transaction,
' closes its reader, and returns False when no row matches or an error occurs. Errors are passed
' to generalClass.sendError and are not rethrown. getSqlConnectionString is the only member that
' reads settings, and it refreshes the private server, database and credential fields on every
' call.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Public Class dbClass

    Private sqlconn As SqlConnection
    Private mysqlconn As MySqlConnection
    Private g As New generalClass

    Private _serverType As String
    Private _server As String
    Private _database As String
    Private _user As String
    Private _password As String
    Function getSqlConnectionString() As String
        _serverType = My.Settings.selectedServer

        ' Only the exact text "SQL Server" selects the SQL Server settings; any other value,
        ' including an empty one, falls through to the MySQL settings.
        If _serverType = "SQL Server" Then
            _server = My.Settings.sqlServer
            _database = My.Settings.sqlDB
            _user = My.Settings.sqlUser
            _password = My.Settings.sqlPassword
            getSqlConnectionString = "workstation id=" & _server & _
                ";packet size=4096" & _
                ";user id=" & _user & ";Password=" & _password & _
                ";data source=" & _server & _
                ";persist security info=False;initial catalog=" & _database & ""
        Else
            _server = My.Settings.mysqlServer
            _database = My.Settings.mysqlDB
            _user = My.Settings.mysqlUser
            _password = My.Settings.mysqlPassword
            ' The MySQL string sets the tis620 character set so text is read and written in that
            ' encoding.
            getSqlConnectionString = "server=" & _server & ";" & _
                "uid=" & _user & ";" & _
                "pwd=" & _password & ";" & _
                "database=" & _database & ";" & _
                "charset=tis620"
        End If
    End Function

    Public Function isExistForSQL(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction, _
                                      ByVal table As String, ByVal field As String, ByVal value As String) As Boolean
        isExistForSQL = False
        Dim Readsqlcmd As SqlCommand
        Dim sqlReader As SqlDataReader
        Try
            Readsqlcmd = sqlconnc.CreateCommand
            ' Table and field names are placed directly into the SQL text. Only the compared value
            ' goes in as a parameter.
            Readsqlcmd.CommandText = "SELECT COUNT(" & field & ") FROM " & table & " WHERE " & field & " LIKE @value "
            ' The leading % makes LIKE match any stored value that ends with the given text. For
            ' example, "12" matches "12", "012" and "A12".
            Readsqlcmd.Parameters.AddWithValue("@value", "%" & value)
            ' The command must join the caller's transaction, if there is one, or the provider
            ' rejects it on a connection that has a transaction open.
            Readsqlcmd.Transaction = transac
            sqlReader = Readsqlcmd.ExecuteReader
            If sqlReader.Read Then
                ' COUNT skips nulls in the field. A result of "0" or an empty value means no
                ' match.
                If sqlReader(0).ToString = "0" Or sqlReader(0).ToString = "" Then
                    isExistForSQL = False
                Else
                    isExistForSQL = True
                End If
            End If
            ' Closing the reader frees the caller's connection for the next command. An exception
            ' skips this line.
            sqlReader.Close()
        Catch ee As Exception
            g.sendError(ee.Message)
        End Try
    End Function

    Public Function isExistForMySQL(ByVal mysqlconnc As MySqlConnection, ByVal transac As MySqlTransaction, _
                                      ByVal table As String, ByVal field As String, ByVal value As String) As Boolean
        isExistForMySQL = False
        Dim Readmysqlcmd As MySqlCommand
        Dim mysqlReader As MySqlDataReader
        Try
            Readmysqlcmd = mysqlconnc.CreateCommand
            Readmysqlcmd.CommandText = "SELECT COUNT(" & field & ") FROM " & table & " WHERE " & field & " LIKE @value "
            Readmysqlcmd.Parameters.AddWithValue("@value", "%" & value)
            Readmysqlcmd.Transaction = transac
            mysqlReader = Readmysqlcmd.ExecuteReader
            If mysqlReader.Read Then
                ' Same rule as the SQL Server version: a count of "0" or an empty value is False,
                ' and any other count is True.
                If mysqlReader(0).ToString = "0" Or mysqlReader(0).ToString = "" Then
                    isExistForMySQL = False
                Else
                    isExistForMySQL = True
                End If
            End If
            mysqlReader.Close()
        Catch ee As Exception
            g.sendError(ee.Message)
        End Try
    End Function

End Class
