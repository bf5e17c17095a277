Option Strict Off
Option Explicit On

Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub AR001_MySQL_DataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As AR001_MySQL_DataTableRowChangeEvent)
    
    Public Delegate Sub AR002_MySQL_DataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As AR002_MySQL_DataTableRowChangeEvent)
    
    Public Delegate Sub AR003_MySQL_DataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As AR003_MySQL_DataTableRowChangeEvent)
    
    Public Delegate Sub AR004_MySQL_DataTableRowChangeEventHandler(ByVal sender As Object, ByVal e As AR004_MySQL_DataTableRowChangeEvent)
    
    Partial Public Class AR004_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOV_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.NOV_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOV_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.NOV_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEC_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.DEC_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEC_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.DEC_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TOTAL_DEPRE_THIS_YEAR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.TOTAL_DEPRE_THIS_YEARColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TOTAL_DEPRE_THIS_YEAR' in table 'AR004_MySQL_DataTable' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.TOTAL_DEPRE_THIS_YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AFTER_DEPRE_THIS_YEAR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPRE_THIS_YEARColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AFTER_DEPRE_THIS_YEAR' in table 'AR004_MySQL_DataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPRE_THIS_YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.ASSET_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_TYPE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.ASSET_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_GROUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.ASSET_GROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_GROUP' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.ASSET_GROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUY_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.BUY_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUY_DATENull()
            Me(Me.tableAR004_MySQL_DataTable.BUY_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_CODENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.ASSET_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_CODENull()
            Me(Me.tableAR004_MySQL_DataTable.ASSET_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_ASSET_CODENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.OLD_ASSET_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_ASSET_CODENull()
            Me(Me.tableAR004_MySQL_DataTable.OLD_ASSET_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEADER_ASSET_TYPENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEADER_ASSET_TYPENull()
            Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHEADER_ASSET_GROUPNull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_GROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHEADER_ASSET_GROUPNull()
            Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_GROUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_NAMENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.ASSET_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_NAMENull()
            Me(Me.tableAR004_MySQL_DataTable.ASSET_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_PRICENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.ASSET_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_PRICENull()
            Me(Me.tableAR004_MySQL_DataTable.ASSET_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAFTER_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.AFTER_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAFTER_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJAN_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.JAN_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJAN_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.JAN_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEB_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.FEB_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEB_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.FEB_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAR_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.MAR_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAR_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.MAR_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPR_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.APR_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPR_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.APR_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAY_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.MAY_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAY_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.MAY_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUN_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.JUN_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUN_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.JUN_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUL_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.JUL_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUL_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.JUL_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUG_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.AUG_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUG_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.AUG_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEP_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.SEP_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEP_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.SEP_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCT_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.OCT_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCT_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.OCT_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOV_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.NOV_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOV_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.NOV_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEC_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.DEC_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEC_DEPRENull()
            Me(Me.tableAR004_MySQL_DataTable.DEC_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTOTAL_DEPRE_THIS_YEARNull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.TOTAL_DEPRE_THIS_YEARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTOTAL_DEPRE_THIS_YEARNull()
            Me(Me.tableAR004_MySQL_DataTable.TOTAL_DEPRE_THIS_YEARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAFTER_DEPRE_THIS_YEARNull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.AFTER_DEPRE_THIS_YEARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAFTER_DEPRE_THIS_YEARNull()
            Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPRE_THIS_YEARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_TYPENull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.ASSET_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_TYPENull()
            Me(Me.tableAR004_MySQL_DataTable.ASSET_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_GROUPNull() As Boolean
            Return Me.IsNull(Me.tableAR004_MySQL_DataTable.ASSET_GROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_GROUPNull()
            Me(Me.tableAR004_MySQL_DataTable.ASSET_GROUPColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AR001_MySQL_DataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AR001_MySQL_DataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AR001_MySQL_DataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AR001_MySQL_DataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AR002_MySQL_DataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AR002_MySQL_DataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AR002_MySQL_DataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AR002_MySQL_DataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AR003_MySQL_DataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AR003_MySQL_DataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AR003_MySQL_DataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AR003_MySQL_DataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class AR004_MySQL_DataTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As AR004_MySQL_DataTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As AR004_MySQL_DataTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As AR004_MySQL_DataTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
