Option Strict Off
Option Explicit On

Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR003_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OLD_USER() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.OLD_USERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLD_USER' in table 'AR003_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.OLD_USERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OLD_USER_FULLNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.OLD_USER_FULLNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLD_USER_FULLNAME' in table 'AR003_MySQL_DataTable' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.OLD_USER_FULLNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEW_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEW_LOCATION' in table 'AR003_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEW_LOCATION_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEW_LOCATION_NAME' in table 'AR003_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEW_LOCATION_NAME_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAME_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEW_LOCATION_NAME_THA' in table 'AR003_MySQL_DataTable' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAME_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEW_USER() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.NEW_USERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEW_USER' in table 'AR003_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.NEW_USERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NEW_USER_FULLNAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.NEW_USER_FULLNAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NEW_USER_FULLNAME' in table 'AR003_MySQL_DataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.NEW_USER_FULLNAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TRANSFER_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.TRANSFER_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TRANSFER_DATE' in table 'AR003_MySQL_DataTable' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.TRANSFER_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property USER_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.USER_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'USER_ID' in table 'AR003_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.USER_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SUBMIT_BY() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR003_MySQL_DataTable.SUBMIT_BYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SUBMIT_BY' in table 'AR003_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR003_MySQL_DataTable.SUBMIT_BYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_CODENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.ASSET_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_CODENull()
            Me(Me.tableAR003_MySQL_DataTable.ASSET_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODEL_ENGNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.MODEL_ENGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODEL_ENGNull()
            Me(Me.tableAR003_MySQL_DataTable.MODEL_ENGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODEL_THANull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.MODEL_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODEL_THANull()
            Me(Me.tableAR003_MySQL_DataTable.MODEL_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_LOCATIONNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.OLD_LOCATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_LOCATIONNull()
            Me(Me.tableAR003_MySQL_DataTable.OLD_LOCATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_LOCATION_NAMENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.OLD_LOCATION_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_LOCATION_NAMENull()
            Me(Me.tableAR003_MySQL_DataTable.OLD_LOCATION_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_LOCATION_NAME_THANull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.OLD_LOCATION_NAME_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_LOCATION_NAME_THANull()
            Me(Me.tableAR003_MySQL_DataTable.OLD_LOCATION_NAME_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_USERNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.OLD_USERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_USERNull()
            Me(Me.tableAR003_MySQL_DataTable.OLD_USERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOLD_USER_FULLNAMENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.OLD_USER_FULLNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOLD_USER_FULLNAMENull()
            Me(Me.tableAR003_MySQL_DataTable.OLD_USER_FULLNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEW_LOCATIONNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.NEW_LOCATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEW_LOCATIONNull()
            Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEW_LOCATION_NAMENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEW_LOCATION_NAMENull()
            Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEW_LOCATION_NAME_THANull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAME_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEW_LOCATION_NAME_THANull()
            Me(Me.tableAR003_MySQL_DataTable.NEW_LOCATION_NAME_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEW_USERNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.NEW_USERColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEW_USERNull()
            Me(Me.tableAR003_MySQL_DataTable.NEW_USERColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNEW_USER_FULLNAMENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.NEW_USER_FULLNAMEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNEW_USER_FULLNAMENull()
            Me(Me.tableAR003_MySQL_DataTable.NEW_USER_FULLNAMEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTRANSFER_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.TRANSFER_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTRANSFER_DATENull()
            Me(Me.tableAR003_MySQL_DataTable.TRANSFER_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUSER_IDNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.USER_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUSER_IDNull()
            Me(Me.tableAR003_MySQL_DataTable.USER_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSUBMIT_BYNull() As Boolean
            Return Me.IsNull(Me.tableAR003_MySQL_DataTable.SUBMIT_BYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSUBMIT_BYNull()
            Me(Me.tableAR003_MySQL_DataTable.SUBMIT_BYColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AR004_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableAR004_MySQL_DataTable As AR004_MySQL_DataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAR004_MySQL_DataTable = CType(Me.Table,AR004_MySQL_DataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUY_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.BUY_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUY_DATE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.BUY_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.ASSET_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_CODE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.ASSET_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OLD_ASSET_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.OLD_ASSET_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLD_ASSET_CODE' in table 'AR004_MySQL_DataTable' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.OLD_ASSET_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEADER_ASSET_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADER_ASSET_TYPE' in table 'AR004_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HEADER_ASSET_GROUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_GROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HEADER_ASSET_GROUP' in table 'AR004_MySQL_DataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.HEADER_ASSET_GROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.ASSET_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_NAME' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.ASSET_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.ASSET_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_PRICE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.ASSET_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AFTER_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AFTER_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.AFTER_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.JAN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.JAN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.FEB_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.FEB_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.MAR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.MAR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.APR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APR_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.APR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.MAY_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.MAY_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.JUN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.JUN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUL_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.JUL_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUL_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.JUL_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.AUG_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.AUG_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.SEP_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.SEP_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR004_MySQL_DataTable.OCT_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT_DEPRE' in table 'AR004_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR004_MySQL_DataTable.OCT_DEPREColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
