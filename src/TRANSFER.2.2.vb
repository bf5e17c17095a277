Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

#Region "Variables"
    Dim sqlconn As New SqlClient.SqlConnection
    Dim sqlconn2 As New SqlClient.SqlConnection
    Private objIniFile As IniFile = New IniFile(".\OldServerConfig.ini")
#End Region

    'Required by the Windows Form Designer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, since a finalizer call passes
        ' disposing False and must not touch other managed objects. The container stays Nothing
        ' when the designer created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths so the base Form always cleans up its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
