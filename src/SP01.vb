Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
''' <summary>
''' Lets a user set a new password for one ASSET_SYSTEM_USER row, picked by the user ID and asset
''' user ID that callers must pass to setVariable before the form loads. On load it sets the
''' connection string for the server named by My.Settings.selectedServer and disables the main form,
''' and FormClosed enables it again. Saving checks the two password boxes, runs a parameterized
''' UPDATE on SQL Server or MySQL, and closes the form only when that update raised no error.
''' </summary>
Public Class SP01
    Private _userID As String
    Private _assetUserID As String
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass
    Private Sub SP01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, after a save or from the close button, so the main form becomes
        ' usable again.
        main.Enabled = True
    End Sub
    Private Sub SP01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same connection string feeds either connection type, and this test must match the
        ' one in btnSave_Click so the opened connection is the configured one.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
        main.Enabled = False
        ' Shows _userID, so setVariable has to run before Load or the label stays empty.
        lblUserID.Text = _userID
        Me.Icon = main.Icon
    End Sub
    Public Sub setVariable(ByVal userID As String, ByVal assetUserID As String)
        _userID = userID
        _assetUserID = assetUserID
    End Sub
    ''' <summary>
    ''' Checks run in order and stop at the first failure, which shows an error, focuses that box
    ''' and returns False.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxPassword.Text = "" Then
            g.sendError("กรุณากรอกรหัสผ่านใหม่")
            tbxPassword.Focus()
            Return False
        End If
        If tbxPasswordConf.Text = "" Then
            g.sendError("กรุณากรอกยืนยันรหัสผ่านใหม่")
            tbxPasswordConf.Focus()
            Return False
        End If
        ' The comparison uses the untrimmed text, while the saved value is trimmed.
        If tbxPasswordConf.Text <> tbxPassword.Text Then
            g.sendError("รหัสผ่านและรหัสผ่านยืนยัน  ไม่ตรงกัน")
            tbxPasswordConf.Focus()
            Return False
        End If
        Return True
    End Function
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If checkData() = False Then Exit Sub
        ' Stays False when an exception is caught, so the form remains open for another try.
        Dim updOK As Boolean = False
        If My.Settings.selectedServer = "SQL Server" Then
            Try
                sqlconn.Open()
                Dim sqlcomm As SqlCommand = sqlconn.CreateCommand
                sqlcomm.CommandText = "UPDATE ASSET_SYSTEM_USER SET PASSWORD = @P_PASSWORD WHERE USER_ID = @P_USER_ID AND ASSET_USER_ID = @P_ASSET_USER_ID "
                sqlcomm.Parameters.AddWithValue("@P_PASSWORD", tbxPassword.Text.Trim)
                sqlcomm.Parameters.AddWithValue("@P_USER_ID", _userID)
                sqlcomm.Parameters.AddWithValue("@P_ASSET_USER_ID", _assetUserID)
                ' The affected row count is not checked, so an update matching no rows still
                ' counts as success.
                sqlcomm.ExecuteNonQuery()
                updOK = True
            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Try
                Dim mysqlcomm As MySqlCommand = mysqlconn.CreateCommand
                mysqlcomm.CommandText = "UPDATE ASSET_SYSTEM_USER SET PASSWORD = ?P_PASSWORD WHERE USER_ID = ?P_USER_ID AND ASSET_USER_ID = ?P_ASSET_USER_ID "
                mysqlcomm.Parameters.AddWithValue("?P_PASSWORD", tbxPassword.Text.Trim)
                mysqlcomm.Parameters.AddWithValue("?P_USER_ID", _userID)
                mysqlcomm.Parameters.AddWithValue("?P_ASSET_USER_ID", _assetUserID)
                mysqlcomm.ExecuteNonQuery()
                updOK = True
            Catch ex As Exception
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If
        If updOK = True Then
            g.sendOK("เปลี่ยนแปลงรหัสผ่านเรียบร้อย")
            Me.Close()
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub
End Class
