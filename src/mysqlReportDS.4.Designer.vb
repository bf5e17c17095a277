Option Strict Off
Option Explicit On

Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR003_MySQL_DataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Public Event AR003_MySQL_DataTableRowChanging As AR003_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR003_MySQL_DataTableRowChanged As AR003_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR003_MySQL_DataTableRowDeleting As AR003_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR003_MySQL_DataTableRowDeleted As AR003_MySQL_DataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NEW_LOCATION_NAME_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNEW_LOCATION_NAME_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NEW_USERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNEW_USER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NEW_USER_FULLNAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNEW_USER_FULLNAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TRANSFER_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTRANSFER_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property USER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUSER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SUBMIT_BYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUBMIT_BY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AR003_MySQL_DataTableRow
            Get
                Return CType(Me.Rows(index),AR003_MySQL_DataTableRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAR003_MySQL_DataTableRow(ByVal row As AR003_MySQL_DataTableRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAR003_MySQL_DataTableRow( _
                    ByVal ASSET_CODE As String,  _
                    ByVal MODEL_ENG As String,  _
                    ByVal MODEL_THA As String,  _
                    ByVal OLD_LOCATION As String,  _
                    ByVal OLD_LOCATION_NAME As String,  _
                    ByVal OLD_LOCATION_NAME_THA As String,  _
                    ByVal OLD_USER As String,  _
                    ByVal OLD_USER_FULLNAME As String,  _
                    ByVal NEW_LOCATION As String,  _
                    ByVal NEW_LOCATION_NAME As String,  _
                    ByVal NEW_LOCATION_NAME_THA As String,  _
                    ByVal NEW_USER As String,  _
                    ByVal NEW_USER_FULLNAME As String,  _
                    ByVal TRANSFER_DATE As String,  _
                    ByVal USER_ID As String,  _
                    ByVal SUBMIT_BY As String) As AR003_MySQL_DataTableRow
            Dim rowAR003_MySQL_DataTableRow As AR003_MySQL_DataTableRow = CType(Me.NewRow,AR003_MySQL_DataTableRow)
            Dim columnValuesArray() As Object = New Object() {ASSET_CODE, MODEL_ENG, MODEL_THA, OLD_LOCATION, OLD_LOCATION_NAME, OLD_LOCATION_NAME_THA, OLD_USER, OLD_USER_FULLNAME, NEW_LOCATION, NEW_LOCATION_NAME, NEW_LOCATION_NAME_THA, NEW_USER, NEW_USER_FULLNAME, TRANSFER_DATE, USER_ID, SUBMIT_BY}
            rowAR003_MySQL_DataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAR003_MySQL_DataTableRow)
            Return rowAR003_MySQL_DataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AR003_MySQL_DataTableDataTable = CType(MyBase.Clone,AR003_MySQL_DataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AR003_MySQL_DataTableDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnASSET_CODE = MyBase.Columns("ASSET_CODE")
            Me.columnMODEL_ENG = MyBase.Columns("MODEL_ENG")
            Me.columnMODEL_THA = MyBase.Columns("MODEL_THA")
            Me.columnOLD_LOCATION = MyBase.Columns("OLD_LOCATION")
            Me.columnOLD_LOCATION_NAME = MyBase.Columns("OLD_LOCATION_NAME")
            Me.columnOLD_LOCATION_NAME_THA = MyBase.Columns("OLD_LOCATION_NAME_THA")
            Me.columnOLD_USER = MyBase.Columns("OLD_USER")
            Me.columnOLD_USER_FULLNAME = MyBase.Columns("OLD_USER_FULLNAME")
            Me.columnNEW_LOCATION = MyBase.Columns("NEW_LOCATION")
            Me.columnNEW_LOCATION_NAME = MyBase.Columns("NEW_LOCATION_NAME")
            Me.columnNEW_LOCATION_NAME_THA = MyBase.Columns("NEW_LOCATION_NAME_THA")
            Me.columnNEW_USER = MyBase.Columns("NEW_USER")
            Me.columnNEW_USER_FULLNAME = MyBase.Columns("NEW_USER_FULLNAME")
            Me.columnTRANSFER_DATE = MyBase.Columns("TRANSFER_DATE")
            Me.columnUSER_ID = MyBase.Columns("USER_ID")
            Me.columnSUBMIT_BY = MyBase.Columns("SUBMIT_BY")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnASSET_CODE = New Global.System.Data.DataColumn("ASSET_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_CODE)
            Me.columnMODEL_ENG = New Global.System.Data.DataColumn("MODEL_ENG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODEL_ENG)
            Me.columnMODEL_THA = New Global.System.Data.DataColumn("MODEL_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODEL_THA)
            Me.columnOLD_LOCATION = New Global.System.Data.DataColumn("OLD_LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_LOCATION)
            Me.columnOLD_LOCATION_NAME = New Global.System.Data.DataColumn("OLD_LOCATION_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_LOCATION_NAME)
            Me.columnOLD_LOCATION_NAME_THA = New Global.System.Data.DataColumn("OLD_LOCATION_NAME_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_LOCATION_NAME_THA)
            Me.columnOLD_USER = New Global.System.Data.DataColumn("OLD_USER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_USER)
            Me.columnOLD_USER_FULLNAME = New Global.System.Data.DataColumn("OLD_USER_FULLNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_USER_FULLNAME)
            Me.columnNEW_LOCATION = New Global.System.Data.DataColumn("NEW_LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEW_LOCATION)
            Me.columnNEW_LOCATION_NAME = New Global.System.Data.DataColumn("NEW_LOCATION_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEW_LOCATION_NAME)
            Me.columnNEW_LOCATION_NAME_THA = New Global.System.Data.DataColumn("NEW_LOCATION_NAME_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEW_LOCATION_NAME_THA)
            Me.columnNEW_USER = New Global.System.Data.DataColumn("NEW_USER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEW_USER)
            Me.columnNEW_USER_FULLNAME = New Global.System.Data.DataColumn("NEW_USER_FULLNAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNEW_USER_FULLNAME)
            Me.columnTRANSFER_DATE = New Global.System.Data.DataColumn("TRANSFER_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTRANSFER_DATE)
            Me.columnUSER_ID = New Global.System.Data.DataColumn("USER_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUSER_ID)
            Me.columnSUBMIT_BY = New Global.System.Data.DataColumn("SUBMIT_BY", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUBMIT_BY)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAR003_MySQL_DataTableRow() As AR003_MySQL_DataTableRow
            Return CType(Me.NewRow,AR003_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AR003_MySQL_DataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AR003_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AR003_MySQL_DataTableRowChangedEvent) Is Nothing) Then
                RaiseEvent AR003_MySQL_DataTableRowChanged(Me, New AR003_MySQL_DataTableRowChangeEvent(CType(e.Row,AR003_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AR003_MySQL_DataTableRowChangingEvent) Is Nothing) Then
                RaiseEvent AR003_MySQL_DataTableRowChanging(Me, New AR003_MySQL_DataTableRowChangeEvent(CType(e.Row,AR003_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AR003_MySQL_DataTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent AR003_MySQL_DataTableRowDeleted(Me, New AR003_MySQL_DataTableRowChangeEvent(CType(e.Row,AR003_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AR003_MySQL_DataTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent AR003_MySQL_DataTableRowDeleting(Me, New AR003_MySQL_DataTableRowChangeEvent(CType(e.Row,AR003_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAR003_MySQL_DataTableRow(ByVal row As AR003_MySQL_DataTableRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As mysqlReportDS = New mysqlReportDS()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "AR003_MySQL_DataTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AR004_MySQL_DataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnBUY_DATE As Global.System.Data.DataColumn
        
        Private columnASSET_CODE As Global.System.Data.DataColumn
        
        Private columnOLD_ASSET_CODE As Global.System.Data.DataColumn
        
        Private columnHEADER_ASSET_TYPE As Global.System.Data.DataColumn
        
        Private columnHEADER_ASSET_GROUP As Global.System.Data.DataColumn
        
        Private columnASSET_NAME As Global.System.Data.DataColumn
        
        Private columnASSET_PRICE As Global.System.Data.DataColumn
        
        Private columnAFTER_DEPRE As Global.System.Data.DataColumn
        
        Private columnJAN_DEPRE As Global.System.Data.DataColumn
        
        Private columnFEB_DEPRE As Global.System.Data.DataColumn
        
        Private columnMAR_DEPRE As Global.System.Data.DataColumn
        
        Private columnAPR_DEPRE As Global.System.Data.DataColumn
        
        Private columnMAY_DEPRE As Global.System.Data.DataColumn
        
        Private columnJUN_DEPRE As Global.System.Data.DataColumn
        
        Private columnJUL_DEPRE As Global.System.Data.DataColumn
        
        Private columnAUG_DEPRE As Global.System.Data.DataColumn
        
        Private columnSEP_DEPRE As Global.System.Data.DataColumn
        
        Private columnOCT_DEPRE As Global.System.Data.DataColumn
        
        Private columnNOV_DEPRE As Global.System.Data.DataColumn
        
        Private columnDEC_DEPRE As Global.System.Data.DataColumn
        
        Private columnTOTAL_DEPRE_THIS_YEAR As Global.System.Data.DataColumn
        
        Private columnAFTER_DEPRE_THIS_YEAR As Global.System.Data.DataColumn
        
        Private columnASSET_TYPE As Global.System.Data.DataColumn
        
        Private columnASSET_GROUP As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AR004_MySQL_DataTable"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUY_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUY_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OLD_ASSET_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOLD_ASSET_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEADER_ASSET_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEADER_ASSET_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HEADER_ASSET_GROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHEADER_ASSET_GROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AFTER_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFTER_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JAN_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJAN_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FEB_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFEB_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAR_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAR_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property APR_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPR_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MAY_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMAY_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUN_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUN_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property JUL_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJUL_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AUG_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAUG_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SEP_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSEP_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OCT_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOCT_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NOV_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOV_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEC_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEC_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TOTAL_DEPRE_THIS_YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_DEPRE_THIS_YEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AFTER_DEPRE_THIS_YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAFTER_DEPRE_THIS_YEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_GROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_GROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As AR004_MySQL_DataTableRow
            Get
                Return CType(Me.Rows(index),AR004_MySQL_DataTableRow)
            End Get
        End Property
        
        Public Event AR004_MySQL_DataTableRowChanging As AR004_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR004_MySQL_DataTableRowChanged As AR004_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR004_MySQL_DataTableRowDeleting As AR004_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR004_MySQL_DataTableRowDeleted As AR004_MySQL_DataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAR004_MySQL_DataTableRow(ByVal row As AR004_MySQL_DataTableRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
