' Declares the TRANSFER form's connection settings, status text, depreciation type and rate, and a
' record count, and imports both the SQL Server and MySQL clients.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TRANSFER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim _serverType, _server, _database, _user, _password As String
    Dim _status As String
    Dim _depre_type As String
    ''' <summary>
    ''' The rate is held as a String, so it must be converted before any arithmetic.
    ''' </summary>
    Dim _depre_rate As String
    Dim depreRecCount As Integer

End Class
