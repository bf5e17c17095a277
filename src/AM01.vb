' Declares the part of the AM01 window form that holds its designer controls, form-level state and
' lookup query text, and handles construction and disposal. The constructor builds the controls
' through InitializeComponent, and Dispose releases the component container before the base form
' cleans up.
Imports ASSET_MANAGER.CLS_MODULE
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DEVEXPRESS.XtraGrid
Imports DEVEXPRESS.XtraGrid.Views
Imports DEVEXPRESS.XtraGrid.Views.BASE
Imports DEVEXPRESS.XtraGrid.Views.GRID
Imports DEVEXPRESS.XtraGrid.COLUMNS
Imports DEVEXPRESS.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents imageOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tbxOldAssetCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl

    '<<< DECLARE GLOBAL VAIRABLE >>>
    '**********************************************************************
    Dim g As New generalClass
    Dim d As New depreClass
    Dim s As New dbClass
    Dim mysqlconn As New MySqlConnection
    Dim sqlconn As New SqlConnection
    '**********************************************************************

    Dim imagePath As String
    Dim oldStatus As String
    Dim oldSTDate As String
    Dim oldSTDetail As String

    Dim latestDepreDate As String
    Dim selectedRow As Integer

    Dim _month As String
    Dim _year As String

    Dim _slct_Type As String
    Dim _slct_Group As String
    Dim _slct_Location As String

    ''' <summary>
    ''' Each lookup query returns ids with English names sorted by id ascending; the group query
    ''' also returns TYPE_ID, which ties each group to its type.
    ''' </summary>
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"
    Dim groupSQL As String = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_ENG FROM ASSET_GROUP ORDER BY GROUP_ID ASC"
    Dim locationSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"

    ''' <summary>
    ''' Starts as an empty string, not Nothing, so string checks on it work before any value is
    ''' assigned.
    ''' </summary>
    Dim assetCode As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so the WithEvents controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Skips disposal when no container was created, and runs only when disposing is True, so a
        ' call from the finalizer leaves managed components alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
