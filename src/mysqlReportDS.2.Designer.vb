Option Strict Off
Option Explicit On

Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AR001_MySQL_DataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddAR001_MySQL_DataTableRow(ByVal ASSET_CODE As String, ByVal ASSET_TYPE As String, ByVal ASSET_TYPE_THA As String, ByVal ASSET_GROUP As String, ByVal ASSET_GROUP_THA As String, ByVal ASSET_LOCATION As String, ByVal ASSET_LOCATION_THA As String, ByVal MODEL_ENG As String, ByVal MODEL_THA As String, ByVal BUY_DATE As String, ByVal LIFE As String, ByVal EXPIRE_DATE As String, ByVal BUY_PRICE As Decimal, ByVal CAL_PRICE As Decimal, ByVal DEPRE_TYPE As String, ByVal DEPRE_TYPE_THA As String, ByVal DEPRE_RATE As Decimal, ByVal STATUS As String, ByVal STATUS_DATE As String, ByVal STATUS_DETAIL As String, ByVal LATEST_DEPRE_DATE As String, ByVal NET_CAL_PRICE As Decimal, ByVal JAN_DEPRE As Decimal, ByVal FEB_DEPRE As Decimal, ByVal MAR_DEPRE As Decimal, ByVal APR_DEPRE As Decimal, ByVal MAY_DEPRE As Decimal, ByVal JUN_DEPRE As Decimal, ByVal JUL_DEPRE As Decimal, ByVal AUG_DEPRE As Decimal, ByVal SEP_DEPRE As Decimal, ByVal OCT_DEPRE As Decimal, ByVal NOV_DEPRE As Decimal, ByVal DEC_DEPRE As Decimal, ByVal ALL_DEPRE As Decimal, ByVal DEPRE_YEAR As String, ByVal ACC_DEPRE As Decimal, ByVal PRE_DEPRE As Decimal, ByVal OLD_ASSET_CODE As String) As AR001_MySQL_DataTableRow
            Dim rowAR001_MySQL_DataTableRow As AR001_MySQL_DataTableRow = CType(Me.NewRow,AR001_MySQL_DataTableRow)
            Dim columnValuesArray() As Object = New Object() {ASSET_CODE, ASSET_TYPE, ASSET_TYPE_THA, ASSET_GROUP, ASSET_GROUP_THA, ASSET_LOCATION, ASSET_LOCATION_THA, MODEL_ENG, MODEL_THA, BUY_DATE, LIFE, EXPIRE_DATE, BUY_PRICE, CAL_PRICE, DEPRE_TYPE, DEPRE_TYPE_THA, DEPRE_RATE, STATUS, STATUS_DATE, STATUS_DETAIL, LATEST_DEPRE_DATE, NET_CAL_PRICE, JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, ALL_DEPRE, DEPRE_YEAR, ACC_DEPRE, PRE_DEPRE, OLD_ASSET_CODE}
            rowAR001_MySQL_DataTableRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowAR001_MySQL_DataTableRow)
            Return rowAR001_MySQL_DataTableRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As AR001_MySQL_DataTableDataTable = CType(MyBase.Clone,AR001_MySQL_DataTableDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New AR001_MySQL_DataTableDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnASSET_CODE = MyBase.Columns("ASSET_CODE")
            Me.columnASSET_TYPE = MyBase.Columns("ASSET_TYPE")
            Me.columnASSET_TYPE_THA = MyBase.Columns("ASSET_TYPE_THA")
            Me.columnASSET_GROUP = MyBase.Columns("ASSET_GROUP")
            Me.columnASSET_GROUP_THA = MyBase.Columns("ASSET_GROUP_THA")
            Me.columnASSET_LOCATION = MyBase.Columns("ASSET_LOCATION")
            Me.columnASSET_LOCATION_THA = MyBase.Columns("ASSET_LOCATION_THA")
            Me.columnMODEL_ENG = MyBase.Columns("MODEL_ENG")
            Me.columnMODEL_THA = MyBase.Columns("MODEL_THA")
            Me.columnBUY_DATE = MyBase.Columns("BUY_DATE")
            Me.columnLIFE = MyBase.Columns("LIFE")
            Me.columnEXPIRE_DATE = MyBase.Columns("EXPIRE_DATE")
            Me.columnBUY_PRICE = MyBase.Columns("BUY_PRICE")
            Me.columnCAL_PRICE = MyBase.Columns("CAL_PRICE")
            Me.columnDEPRE_TYPE = MyBase.Columns("DEPRE_TYPE")
            Me.columnDEPRE_TYPE_THA = MyBase.Columns("DEPRE_TYPE_THA")
            Me.columnDEPRE_RATE = MyBase.Columns("DEPRE_RATE")
            Me.columnSTATUS = MyBase.Columns("STATUS")
            Me.columnSTATUS_DATE = MyBase.Columns("STATUS_DATE")
            Me.columnSTATUS_DETAIL = MyBase.Columns("STATUS_DETAIL")
            Me.columnLATEST_DEPRE_DATE = MyBase.Columns("LATEST_DEPRE_DATE")
            Me.columnNET_CAL_PRICE = MyBase.Columns("NET_CAL_PRICE")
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
            Me.columnALL_DEPRE = MyBase.Columns("ALL_DEPRE")
            Me.columnDEPRE_YEAR = MyBase.Columns("DEPRE_YEAR")
            Me.columnACC_DEPRE = MyBase.Columns("ACC_DEPRE")
            Me.columnPRE_DEPRE = MyBase.Columns("PRE_DEPRE")
            Me.columnOLD_ASSET_CODE = MyBase.Columns("OLD_ASSET_CODE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnASSET_CODE = New Global.System.Data.DataColumn("ASSET_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_CODE)
            Me.columnASSET_TYPE = New Global.System.Data.DataColumn("ASSET_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_TYPE)
            Me.columnASSET_TYPE_THA = New Global.System.Data.DataColumn("ASSET_TYPE_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_TYPE_THA)
            Me.columnASSET_GROUP = New Global.System.Data.DataColumn("ASSET_GROUP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_GROUP)
            Me.columnASSET_GROUP_THA = New Global.System.Data.DataColumn("ASSET_GROUP_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_GROUP_THA)
            Me.columnASSET_LOCATION = New Global.System.Data.DataColumn("ASSET_LOCATION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_LOCATION)
            Me.columnASSET_LOCATION_THA = New Global.System.Data.DataColumn("ASSET_LOCATION_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnASSET_LOCATION_THA)
            Me.columnMODEL_ENG = New Global.System.Data.DataColumn("MODEL_ENG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODEL_ENG)
            Me.columnMODEL_THA = New Global.System.Data.DataColumn("MODEL_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMODEL_THA)
            Me.columnBUY_DATE = New Global.System.Data.DataColumn("BUY_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUY_DATE)
            Me.columnLIFE = New Global.System.Data.DataColumn("LIFE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLIFE)
            Me.columnEXPIRE_DATE = New Global.System.Data.DataColumn("EXPIRE_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEXPIRE_DATE)
            Me.columnBUY_PRICE = New Global.System.Data.DataColumn("BUY_PRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBUY_PRICE)
            Me.columnCAL_PRICE = New Global.System.Data.DataColumn("CAL_PRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCAL_PRICE)
            Me.columnDEPRE_TYPE = New Global.System.Data.DataColumn("DEPRE_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPRE_TYPE)
            Me.columnDEPRE_TYPE_THA = New Global.System.Data.DataColumn("DEPRE_TYPE_THA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPRE_TYPE_THA)
            Me.columnDEPRE_RATE = New Global.System.Data.DataColumn("DEPRE_RATE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPRE_RATE)
            Me.columnSTATUS = New Global.System.Data.DataColumn("STATUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATUS)
            Me.columnSTATUS_DATE = New Global.System.Data.DataColumn("STATUS_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATUS_DATE)
            Me.columnSTATUS_DETAIL = New Global.System.Data.DataColumn("STATUS_DETAIL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTATUS_DETAIL)
            Me.columnLATEST_DEPRE_DATE = New Global.System.Data.DataColumn("LATEST_DEPRE_DATE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLATEST_DEPRE_DATE)
            Me.columnNET_CAL_PRICE = New Global.System.Data.DataColumn("NET_CAL_PRICE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNET_CAL_PRICE)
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
            Me.columnALL_DEPRE = New Global.System.Data.DataColumn("ALL_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnALL_DEPRE)
            Me.columnDEPRE_YEAR = New Global.System.Data.DataColumn("DEPRE_YEAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEPRE_YEAR)
            Me.columnACC_DEPRE = New Global.System.Data.DataColumn("ACC_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnACC_DEPRE)
            Me.columnPRE_DEPRE = New Global.System.Data.DataColumn("PRE_DEPRE", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRE_DEPRE)
            Me.columnOLD_ASSET_CODE = New Global.System.Data.DataColumn("OLD_ASSET_CODE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOLD_ASSET_CODE)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewAR001_MySQL_DataTableRow() As AR001_MySQL_DataTableRow
            Return CType(Me.NewRow,AR001_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New AR001_MySQL_DataTableRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(AR001_MySQL_DataTableRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.AR001_MySQL_DataTableRowChangedEvent) Is Nothing) Then
                RaiseEvent AR001_MySQL_DataTableRowChanged(Me, New AR001_MySQL_DataTableRowChangeEvent(CType(e.Row,AR001_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.AR001_MySQL_DataTableRowChangingEvent) Is Nothing) Then
                RaiseEvent AR001_MySQL_DataTableRowChanging(Me, New AR001_MySQL_DataTableRowChangeEvent(CType(e.Row,AR001_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.AR001_MySQL_DataTableRowDeletedEvent) Is Nothing) Then
                RaiseEvent AR001_MySQL_DataTableRowDeleted(Me, New AR001_MySQL_DataTableRowChangeEvent(CType(e.Row,AR001_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.AR001_MySQL_DataTableRowDeletingEvent) Is Nothing) Then
                RaiseEvent AR001_MySQL_DataTableRowDeleting(Me, New AR001_MySQL_DataTableRowChangeEvent(CType(e.Row,AR001_MySQL_DataTableRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveAR001_MySQL_DataTableRow(ByVal row As AR001_MySQL_DataTableRow)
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
            attribute2.FixedValue = "AR001_MySQL_DataTableDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class AR002_MySQL_DataTableDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnASSET_CODE As Global.System.Data.DataColumn
        
        Private columnASSET_TYPE As Global.System.Data.DataColumn
        
        Private columnASSET_TYPE_THA As Global.System.Data.DataColumn
        
        Private columnASSET_GROUP As Global.System.Data.DataColumn
        
        Private columnASSET_GROUP_THA As Global.System.Data.DataColumn
        
        Private columnASSET_LOCATION As Global.System.Data.DataColumn
        
        Private columnASSET_LOCATION_THA As Global.System.Data.DataColumn
        
        Private columnMODEL_ENG As Global.System.Data.DataColumn
        
        Private columnMODEL_THA As Global.System.Data.DataColumn
        
        Private columnBUY_DATE As Global.System.Data.DataColumn
        
        Private columnLIFE As Global.System.Data.DataColumn
        
        Private columnEXPIRE_DATE As Global.System.Data.DataColumn
        
        Private columnBUY_PRICE As Global.System.Data.DataColumn
        
        Private columnCAL_PRICE As Global.System.Data.DataColumn
        
        Private columnDEPRE_TYPE As Global.System.Data.DataColumn
        
        Private columnDEPRE_THA As Global.System.Data.DataColumn
        
        Private columnDEPRE_RATE As Global.System.Data.DataColumn
        
        Private columnSTATUS As Global.System.Data.DataColumn
        
        Private columnSTATUS_DATE As Global.System.Data.DataColumn
        
        Private columnSTATUS_DETAIL As Global.System.Data.DataColumn
        
        Private columnLATEST_DEPRE_DATE As Global.System.Data.DataColumn
        
        Private columnSCRAP_FLAG As Global.System.Data.DataColumn
        
        Private columnSCRAP_VALUE As Global.System.Data.DataColumn
        
        Private columnNET_CAL_PRICE As Global.System.Data.DataColumn
        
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
        
        Private columnALL_DEPRE As Global.System.Data.DataColumn
        
        Private columnDEPRE_YEAR As Global.System.Data.DataColumn
        
        Private columnACC_DEPRE As Global.System.Data.DataColumn
        
        Private columnPRE_DEPRE As Global.System.Data.DataColumn
        
        Private columnOLD_ASSET_CODE As Global.System.Data.DataColumn
        
        Public Event AR002_MySQL_DataTableRowChanging As AR002_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR002_MySQL_DataTableRowChanged As AR002_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR002_MySQL_DataTableRowDeleting As AR002_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR002_MySQL_DataTableRowDeleted As AR002_MySQL_DataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AR002_MySQL_DataTable"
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
        Public ReadOnly Property ASSET_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_CODE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_TYPE_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_TYPE_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_GROUPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_GROUP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_GROUP_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_GROUP_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_LOCATIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_LOCATION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ASSET_LOCATION_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnASSET_LOCATION_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODEL_ENGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODEL_ENG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MODEL_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMODEL_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUY_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUY_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LIFEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLIFE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EXPIRE_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEXPIRE_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BUY_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUY_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CAL_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCAL_PRICE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEPRE_TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPRE_TYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEPRE_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPRE_THA
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEPRE_RATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPRE_RATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATUS_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATUS_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property STATUS_DETAILColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSTATUS_DETAIL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LATEST_DEPRE_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLATEST_DEPRE_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SCRAP_FLAGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCRAP_FLAG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SCRAP_VALUEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSCRAP_VALUE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NET_CAL_PRICEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNET_CAL_PRICE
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
        
    End Class
    
End Class
