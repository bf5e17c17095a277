Option Strict Off
Option Explicit On

Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR001_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOCT_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.OCT_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNOV_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.NOV_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNOV_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.NOV_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEC_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.DEC_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEC_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.DEC_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsALL_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ALL_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetALL_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.ALL_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEPRE_YEARNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.DEPRE_YEARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEPRE_YEARNull()
            Me(Me.tableAR001_MySQL_DataTable.DEPRE_YEARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsACC_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ACC_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetACC_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.ACC_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPRE_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.PRE_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPRE_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.PRE_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_ASSET_CODENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.OLD_ASSET_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_ASSET_CODENull()
            Me(Me.tableAR001_MySQL_DataTable.OLD_ASSET_CODEColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AR002_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableAR002_MySQL_DataTable As AR002_MySQL_DataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAR002_MySQL_DataTable = CType(Me.Table,AR002_MySQL_DataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_CODE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_TYPE' in table 'AR002_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_TYPE_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_TYPE_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_TYPE_THA' in table 'AR002_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_TYPE_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_GROUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_GROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_GROUP' in table 'AR002_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_GROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_GROUP_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_GROUP_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_GROUP_THA' in table 'AR002_MySQL_DataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_GROUP_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_LOCATION' in table 'AR002_MySQL_DataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_LOCATION_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.ASSET_LOCATION_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_LOCATION_THA' in table 'AR002_MySQL_DataTable' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.ASSET_LOCATION_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODEL_ENG() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.MODEL_ENGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODEL_ENG' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.MODEL_ENGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODEL_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.MODEL_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODEL_THA' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.MODEL_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUY_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.BUY_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUY_DATE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.BUY_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LIFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.LIFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIFE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.LIFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EXPIRE_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.EXPIRE_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EXPIRE_DATE' in table 'AR002_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.EXPIRE_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUY_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.BUY_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUY_PRICE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.BUY_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAL_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.CAL_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAL_PRICE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.CAL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.DEPRE_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_TYPE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.DEPRE_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.DEPRE_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_THA' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.DEPRE_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_RATE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.DEPRE_RATEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_RATE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.DEPRE_RATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.STATUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.STATUS_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS_DATE' in table 'AR002_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.STATUS_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS_DETAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.STATUS_DETAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS_DETAIL' in table 'AR002_MySQL_DataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.STATUS_DETAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LATEST_DEPRE_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.LATEST_DEPRE_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LATEST_DEPRE_DATE' in table 'AR002_MySQL_DataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.LATEST_DEPRE_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCRAP_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.SCRAP_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCRAP_FLAG' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.SCRAP_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SCRAP_VALUE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.SCRAP_VALUEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SCRAP_VALUE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.SCRAP_VALUEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NET_CAL_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.NET_CAL_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NET_CAL_PRICE' in table 'AR002_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.NET_CAL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.JAN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.JAN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.FEB_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.FEB_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.MAR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.MAR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.APR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APR_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.APR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.MAY_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.MAY_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.JUN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.JUN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUL_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.JUL_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUL_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.JUL_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.AUG_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.AUG_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.SEP_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.SEP_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR002_MySQL_DataTable.OCT_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT_DEPRE' in table 'AR002_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR002_MySQL_DataTable.OCT_DEPREColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
