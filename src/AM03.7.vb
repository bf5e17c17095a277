Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is true only on an explicit Dispose call, not from the finalizer, so
        ' the component container is released only then. The container stays Nothing when the
        ' designer has added no non-control component that needs one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This call must run whether or not disposing is set, because the base form releases its
        ' own window handle and its child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    ''' <summary>
    ''' In Visual Basic, field initializers run after the implicit base constructor call and before
    ''' the rest of this body. That makes the connection and helper fields already exist when
    ''' InitializeComponent runs, including any event a control raises while it is being set up.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
