' Holds the transfer form's shared state: unopened SQL Server and MySQL connection objects, helper
' instances, lookup queries for asset types, groups and locations, and the name of the old-server
' settings file, plus construction and disposal of the designer components.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class TRANSFER
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim sqlconn As New SqlConnection
    Dim sqlconn2 As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass

    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
    Dim groupSQL As String = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
    Dim locationSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"
    ''' <summary>
    ''' Returns each old asset code once, leaving out blank or null codes and any item whose
    ''' CANCEL_FLAG is set.
    ''' </summary>
    Dim trnAssetSQL As String = "SELECT DISTINCT OLD_ASSET_CODE FROM ASSET_ITEM WHERE OLD_ASSET_CODE <> '' AND OLD_ASSET_CODE IS NOT NULL AND CANCEL_FLAG IS NULL"

    Dim iniPath As String = "OldServerConfig.ini"
    Dim objIniFile As New IniFile(".\OldServerConfig.ini")

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit dispose, not when called from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
