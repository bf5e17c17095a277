Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR001_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS_DETAIL() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.STATUS_DETAILColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS_DETAIL' in table 'AR001_MySQL_DataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.STATUS_DETAILColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LATEST_DEPRE_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.LATEST_DEPRE_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LATEST_DEPRE_DATE' in table 'AR001_MySQL_DataTable' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.LATEST_DEPRE_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NET_CAL_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.NET_CAL_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NET_CAL_PRICE' in table 'AR001_MySQL_DataTable' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.NET_CAL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JAN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.JAN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JAN_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.JAN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FEB_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.FEB_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FEB_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.FEB_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.MAR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAR_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.MAR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property APR_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.APR_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APR_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.APR_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MAY_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.MAY_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MAY_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.MAY_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUN_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.JUN_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUN_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.JUN_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property JUL_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.JUL_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JUL_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.JUL_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AUG_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.AUG_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AUG_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.AUG_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SEP_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.SEP_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SEP_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.SEP_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OCT_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.OCT_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OCT_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.OCT_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NOV_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.NOV_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NOV_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.NOV_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEC_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.DEC_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEC_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.DEC_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ALL_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ALL_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ALL_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ALL_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_YEAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.DEPRE_YEARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_YEAR' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.DEPRE_YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ACC_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ACC_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ACC_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ACC_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PRE_DEPRE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.PRE_DEPREColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PRE_DEPRE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.PRE_DEPREColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property OLD_ASSET_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.OLD_ASSET_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OLD_ASSET_CODE' in table 'AR001_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.OLD_ASSET_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_CODENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_CODEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_CODENull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_CODEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_TYPENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_TYPENull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_TYPE_THANull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_TYPE_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_TYPE_THANull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPE_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_GROUPNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_GROUPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_GROUPNull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_GROUP_THANull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_GROUP_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_GROUP_THANull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUP_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_LOCATIONNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_LOCATIONColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_LOCATIONNull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATIONColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsASSET_LOCATION_THANull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.ASSET_LOCATION_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetASSET_LOCATION_THANull()
            Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATION_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODEL_ENGNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.MODEL_ENGColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODEL_ENGNull()
            Me(Me.tableAR001_MySQL_DataTable.MODEL_ENGColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMODEL_THANull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.MODEL_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMODEL_THANull()
            Me(Me.tableAR001_MySQL_DataTable.MODEL_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUY_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.BUY_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUY_DATENull()
            Me(Me.tableAR001_MySQL_DataTable.BUY_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLIFENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.LIFEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLIFENull()
            Me(Me.tableAR001_MySQL_DataTable.LIFEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEXPIRE_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.EXPIRE_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEXPIRE_DATENull()
            Me(Me.tableAR001_MySQL_DataTable.EXPIRE_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBUY_PRICENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.BUY_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBUY_PRICENull()
            Me(Me.tableAR001_MySQL_DataTable.BUY_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCAL_PRICENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.CAL_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCAL_PRICENull()
            Me(Me.tableAR001_MySQL_DataTable.CAL_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEPRE_TYPENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.DEPRE_TYPEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEPRE_TYPENull()
            Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEPRE_TYPE_THANull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.DEPRE_TYPE_THAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEPRE_TYPE_THANull()
            Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPE_THAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDEPRE_RATENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.DEPRE_RATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDEPRE_RATENull()
            Me(Me.tableAR001_MySQL_DataTable.DEPRE_RATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATUSNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.STATUSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATUSNull()
            Me(Me.tableAR001_MySQL_DataTable.STATUSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATUS_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.STATUS_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATUS_DATENull()
            Me(Me.tableAR001_MySQL_DataTable.STATUS_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSTATUS_DETAILNull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.STATUS_DETAILColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSTATUS_DETAILNull()
            Me(Me.tableAR001_MySQL_DataTable.STATUS_DETAILColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLATEST_DEPRE_DATENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.LATEST_DEPRE_DATEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLATEST_DEPRE_DATENull()
            Me(Me.tableAR001_MySQL_DataTable.LATEST_DEPRE_DATEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNET_CAL_PRICENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.NET_CAL_PRICEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNET_CAL_PRICENull()
            Me(Me.tableAR001_MySQL_DataTable.NET_CAL_PRICEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJAN_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.JAN_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJAN_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.JAN_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFEB_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.FEB_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFEB_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.FEB_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAR_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.MAR_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAR_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.MAR_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAPR_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.APR_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAPR_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.APR_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMAY_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.MAY_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMAY_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.MAY_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUN_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.JUN_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUN_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.JUN_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJUL_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.JUL_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJUL_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.JUL_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAUG_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.AUG_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAUG_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.AUG_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSEP_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.SEP_DEPREColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSEP_DEPRENull()
            Me(Me.tableAR001_MySQL_DataTable.SEP_DEPREColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOCT_DEPRENull() As Boolean
            Return Me.IsNull(Me.tableAR001_MySQL_DataTable.OCT_DEPREColumn)
        End Function
        
    End Class
    
End Class
