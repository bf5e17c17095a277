' Loading sets the SQL Server or MySQL connection string per the saved server setting, clears the
' form and focuses the asset code; closing re-enables the menus.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    Private Sub AM03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAM03.Enabled = True
        g.enableAllMenu()
    End Sub


    Private Sub AM03_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Any other setting value uses the MySQL connection.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If

        clearForm()

        tbxAssetCode.Focus()
    End Sub
End Class
