'  AM01  =  Asset Manage: Block Asset (Add/Edit/Delete)
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These connections are not added to components, so the Dispose below does not close them.
    ''' Whoever opens them must also close them.
    ''' </summary>
    Dim mysqlconn As New MySql.Data.MySqlClient.MySqlConnection
    Dim sqlconn As New System.Data.SqlClient.SqlConnection

#Region "Form Connection"
#End Region

#Region "Combobox Variable"
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Every WithEvents field below is
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso keeps components.Dispose from being reached when components is Nothing, which it
        ' stays if the designer added no container components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, including disposing = False, so the base form always releases its
        ' own handle.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

End Class
