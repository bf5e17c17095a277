' Declares the controls and shared fields of a Windows Forms window built with DevExpress editors,
' as one part of a partial class whose other parts supply the rest of its members. The fields are
' WithEvents, so handlers elsewhere in the class can bind to them through Handles clauses. The
' constructor must run InitializeComponent before any control field is used, because every control
' field is Nothing until it is assigned. Dispose releases the designer's component container and
' then defers to the base form.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Text boxes named for each month from January to December (tbxJanDepre through tbxDecDepre),
    ''' plus tbxAllDepre, are declared among their label controls and share the same DevExpress
    ''' TextEdit type.
    ''' </summary>
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl46 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAllDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl47 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxDecDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxNovDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl45 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl38 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxOctDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl40 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxSepDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl41 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAugDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxJulDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl37 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxJunDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxMayDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAprDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxMarDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxFebDepre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxJanDepre As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' Declared WithEvents, so a method in another part of the class can handle its Click event
    ''' with a Handles clause.
    ''' </summary>
    Friend WithEvents btnHistorySave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    ''' <summary>
    ''' TextEdit1 and TextEdit2 keep designer default names among the named value boxes, so only
    ''' their use elsewhere shows what they hold.
    ''' </summary>
    Friend WithEvents tbxAccDepreValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxAssetLeftValue As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl50 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl51 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxEOYAMT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl49 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl48 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxBOYAMT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn

    ''' <summary>
    ''' Both connections are created unopened and with no connection string when the form is
    ''' constructed, so code that uses them must configure and open them first.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    ''' <summary>
    ''' These helper objects are created once for each form instance, and the form's members share
    ''' them.
    ''' </summary>
    Dim g As New generalClass
    Dim d As New dbClass
    Dim p As New depreClass

    ''' <summary>
    ''' Starts as Nothing, and nothing in this part of the class assigns it.
    ''' </summary>
    Private _status As String

    ''' <summary>
    ''' InitializeComponent must come first, because the WithEvents fields stay Nothing until it
    ''' assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose, not during finalization, and the
        ' Nothing check covers a form whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base form always releases its own handle and resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
