Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR004_MySQL_DataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAR004_MySQL_DataTableRow( _
                    ByVal BUY_DATE As String,  _
                    ByVal ASSET_CODE As String,  _
                    ByVal OLD_ASSET_CODE As String,  _
                    ByVal HEADER_ASSET_TYPE As String,  _
                    ByVal HEADER_ASSET_GROUP As String,  _
                    ByVal ASSET_NAME As String,  _
                    ByVal ASSET_PRICE As Decimal,  _
                    ByVal AFTER_DEPRE As Decimal,  _
                    ByVal JAN_DEPRE As Decimal,  _
                    ByVal FEB_DEPRE As Decimal,  _
                    ByVal MAR_DEPRE As Decimal,  _
                    ByVal APR_DEPRE As Decimal,  _
                    ByVal MAY_DEPRE As Decimal,  _
                    ByVal JUN_DEPRE As Decimal,  _
                    ByVal JUL_DEPRE As Decimal,  _
                    ByVal AUG_DEPRE As Decimal,  _
                    ByVal SEP_DEPRE As Decimal,  _
                    ByVal OCT_DEPRE As Decimal,  _
                    ByVal NOV_DEPRE As Decimal,  _
                    ByVal DEC_DEPRE As Decimal,  _
                    ByVal TOTAL_DEPRE_THIS_YEAR As Decimal,  _
                    ByVal AFTER_DEPRE_THIS_YEAR As Decimal,  _
                    ByVal ASSET_TYPE As String,  _
                    ByVal ASSET_GROUP As String) As AR004_MySQL_DataTableRow
            Dim rowAR004_MySQL_DataTableRow As AR004_MySQL_DataTableRow = CType(Me.NewRow,AR004_MySQL_DataTableRow)
            Dim columnValuesArray() As Object = New Object() {BUY_DATE, ASSET_CODE, OLD_ASSET_CODE, HEADER_ASSET_TYPE, HEADER_ASSET_GROUP, ASSET_NAME, ASSET_PRICE, AFTER_DEPRE, JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, TOTAL_DEPRE_THIS_YEAR, AFTER_DEPRE_THIS_YEAR, ASSET_TYPE, ASSET_GROUP}
            rowAR004_MySQL_DataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAR004_MySQL_DataTableRow)
            Return rowAR004_MySQL_DataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AR004_MySQL_DataTableDataTable = CType(MyBase.Clone,AR004_MySQL_DataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AR004_MySQL_DataTableDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnBUY_DATE = MyBase.Columns("BUY_DATE")
            Me.columnASSET_CODE = MyBase.Columns("ASSET_CODE")
            Me.columnOLD_ASSET_CODE = MyBase.Columns("OLD_ASSET_CODE")
            Me.columnHEADER_ASSET_TYPE = MyBase.Columns("HEADER_ASSET_TYPE")
            Me.columnHEADER_ASSET_GROUP = MyBase.Columns("HEADER_ASSET_GROUP")
            Me.columnASSET_NAME = MyBase.Columns("ASSET_NAME")
            Me.columnASSET_PRICE = MyBase.Columns("ASSET_PRICE")
            Me.columnAFTER_DEPRE = MyBase.Columns("AFTER_DEPRE")
            Me.columnJAN_DEPRE = MyBase.Columns("JAN_DEPRE")
            Me.columnFEB_DEPRE = MyBase.Columns("FEB_DEPRE")
            Me.columnMAR_DEPRE = MyBase.Columns("MAR_DEPRE")
            Me.columnAPR_DEPRE = MyBase.Columns("APR_DEPRE")
            Me.columnMAY_DEPRE = MyBase.Columns("MAY_DEPRE")
            Me.columnJUN_DEPRE = MyBase.Columns("JUN_DEPRE")
            Me.columnJUL_DEPRE = MyBase.Columns("JUL_DEPRE")
            Me.columnAUG_DEPRE = MyBase.Columns("AUG_DEPRE")
            Me.columnSEP_DEPRE = MyBase.Columns("SEP_DEPRE")
            Me.columnOCT_DEPRE = MyBase.Columns("OCT_DEPRE")
            Me.columnNOV_DEPRE = MyBase.Columns("NOV_DEPRE")
            Me.columnDEC_DEPRE = MyBase.Columns("DEC_DEPRE")
            Me.columnTOTAL_DEPRE_THIS_YEAR = MyBase.Columns("TOTAL_DEPRE_THIS_YEAR")
            Me.columnAFTER_DEPRE_THIS_YEAR = MyBase.Columns("AFTER_DEPRE_THIS_YEAR")
            Me.columnASSET_TYPE = MyBase.Columns("ASSET_TYPE")
            Me.columnASSET_GROUP = MyBase.Columns("ASSET_GROUP")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnBUY_DATE = New Global.System.Data.DataColumn("BUY_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUY_DATE)
            Me.columnASSET_CODE = New Global.System.Data.DataColumn("ASSET_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_CODE)
            Me.columnOLD_ASSET_CODE = New Global.System.Data.DataColumn("OLD_ASSET_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_ASSET_CODE)
            Me.columnHEADER_ASSET_TYPE = New Global.System.Data.DataColumn("HEADER_ASSET_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEADER_ASSET_TYPE)
            Me.columnHEADER_ASSET_GROUP = New Global.System.Data.DataColumn("HEADER_ASSET_GROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHEADER_ASSET_GROUP)
            Me.columnASSET_NAME = New Global.System.Data.DataColumn("ASSET_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_NAME)
            Me.columnASSET_PRICE = New Global.System.Data.DataColumn("ASSET_PRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_PRICE)
            Me.columnAFTER_DEPRE = New Global.System.Data.DataColumn("AFTER_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFTER_DEPRE)
            Me.columnJAN_DEPRE = New Global.System.Data.DataColumn("JAN_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJAN_DEPRE)
            Me.columnFEB_DEPRE = New Global.System.Data.DataColumn("FEB_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFEB_DEPRE)
            Me.columnMAR_DEPRE = New Global.System.Data.DataColumn("MAR_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAR_DEPRE)
            Me.columnAPR_DEPRE = New Global.System.Data.DataColumn("APR_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPR_DEPRE)
            Me.columnMAY_DEPRE = New Global.System.Data.DataColumn("MAY_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMAY_DEPRE)
            Me.columnJUN_DEPRE = New Global.System.Data.DataColumn("JUN_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUN_DEPRE)
            Me.columnJUL_DEPRE = New Global.System.Data.DataColumn("JUL_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJUL_DEPRE)
            Me.columnAUG_DEPRE = New Global.System.Data.DataColumn("AUG_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAUG_DEPRE)
            Me.columnSEP_DEPRE = New Global.System.Data.DataColumn("SEP_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSEP_DEPRE)
            Me.columnOCT_DEPRE = New Global.System.Data.DataColumn("OCT_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOCT_DEPRE)
            Me.columnNOV_DEPRE = New Global.System.Data.DataColumn("NOV_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOV_DEPRE)
            Me.columnDEC_DEPRE = New Global.System.Data.DataColumn("DEC_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEC_DEPRE)
            Me.columnTOTAL_DEPRE_THIS_YEAR = New Global.System.Data.DataColumn("TOTAL_DEPRE_THIS_YEAR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTOTAL_DEPRE_THIS_YEAR)
            Me.columnAFTER_DEPRE_THIS_YEAR = New Global.System.Data.DataColumn("AFTER_DEPRE_THIS_YEAR", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAFTER_DEPRE_THIS_YEAR)
            Me.columnASSET_TYPE = New Global.System.Data.DataColumn("ASSET_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_TYPE)
            Me.columnASSET_GROUP = New Global.System.Data.DataColumn("ASSET_GROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_GROUP)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAR004_MySQL_DataTableRow() As AR004_MySQL_DataTableRow
            Return CType(Me.NewRow,AR004_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AR004_MySQL_DataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AR004_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AR004_MySQL_DataTableRowChangedEvent) Is Nothing) Then
                RaiseEvent AR004_MySQL_DataTableRowChanged(Me, New AR004_MySQL_DataTableRowChangeEvent(CType(e.Row,AR004_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AR004_MySQL_DataTableRowChangingEvent) Is Nothing) Then
                RaiseEvent AR004_MySQL_DataTableRowChanging(Me, New AR004_MySQL_DataTableRowChangeEvent(CType(e.Row,AR004_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AR004_MySQL_DataTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent AR004_MySQL_DataTableRowDeleted(Me, New AR004_MySQL_DataTableRowChangeEvent(CType(e.Row,AR004_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AR004_MySQL_DataTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent AR004_MySQL_DataTableRowDeleting(Me, New AR004_MySQL_DataTableRowChangeEvent(CType(e.Row,AR004_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAR004_MySQL_DataTableRow(ByVal row As AR004_MySQL_DataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As mysqlReportDS = New mysqlReportDS
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AR004_MySQL_DataTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AR001_MySQL_DataTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableAR001_MySQL_DataTable As AR001_MySQL_DataTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAR001_MySQL_DataTable = CType(Me.Table,AR001_MySQL_DataTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_CODE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_CODEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_CODE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_CODEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_TYPE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_TYPE_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPE_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_TYPE_THA' in table 'AR001_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_TYPE_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_GROUP() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_GROUP' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_GROUP_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUP_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_GROUP_THA' in table 'AR001_MySQL_DataTable' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_GROUP_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_LOCATION() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_LOCATION' in table 'AR001_MySQL_DataTable' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ASSET_LOCATION_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATION_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ASSET_LOCATION_THA' in table 'AR001_MySQL_DataTable' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.ASSET_LOCATION_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODEL_ENG() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.MODEL_ENGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODEL_ENG' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.MODEL_ENGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MODEL_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.MODEL_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MODEL_THA' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.MODEL_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUY_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.BUY_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUY_DATE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.BUY_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LIFE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.LIFEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LIFE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.LIFEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EXPIRE_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.EXPIRE_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EXPIRE_DATE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.EXPIRE_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BUY_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.BUY_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BUY_PRICE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.BUY_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CAL_PRICE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.CAL_PRICEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CAL_PRICE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.CAL_PRICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_TYPE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_TYPE_THA() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPE_THAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_TYPE_THA' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.DEPRE_TYPE_THAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DEPRE_RATE() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.DEPRE_RATEColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DEPRE_RATE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.DEPRE_RATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.STATUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.STATUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property STATUS_DATE() As String
            Get
                Try 
                    Return CType(Me(Me.tableAR001_MySQL_DataTable.STATUS_DATEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'STATUS_DATE' in table 'AR001_MySQL_DataTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAR001_MySQL_DataTable.STATUS_DATEColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
