'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("mysqlReportDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class mysqlReportDS
    Inherits Global.System.Data.DataSet
    
    Private tableAR001_MySQL_DataTable As AR001_MySQL_DataTableDataTable
    
    Private tableAR002_MySQL_DataTable As AR002_MySQL_DataTableDataTable
    
    Private tableAR003_MySQL_DataTable As AR003_MySQL_DataTableDataTable
    
    Private tableAR004_MySQL_DataTable As AR004_MySQL_DataTableDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("AR001_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR001_MySQL_DataTableDataTable(ds.Tables("AR001_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR002_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR002_MySQL_DataTableDataTable(ds.Tables("AR002_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR003_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR003_MySQL_DataTableDataTable(ds.Tables("AR003_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR004_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR004_MySQL_DataTableDataTable(ds.Tables("AR004_MySQL_DataTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AR001_MySQL_DataTable() As AR001_MySQL_DataTableDataTable
        Get
            Return Me.tableAR001_MySQL_DataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AR002_MySQL_DataTable() As AR002_MySQL_DataTableDataTable
        Get
            Return Me.tableAR002_MySQL_DataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AR003_MySQL_DataTable() As AR003_MySQL_DataTableDataTable
        Get
            Return Me.tableAR003_MySQL_DataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property AR004_MySQL_DataTable() As AR004_MySQL_DataTableDataTable
        Get
            Return Me.tableAR004_MySQL_DataTable
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As mysqlReportDS = CType(MyBase.Clone,mysqlReportDS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("AR001_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR001_MySQL_DataTableDataTable(ds.Tables("AR001_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR002_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR002_MySQL_DataTableDataTable(ds.Tables("AR002_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR003_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR003_MySQL_DataTableDataTable(ds.Tables("AR003_MySQL_DataTable")))
            End If
            If (Not (ds.Tables("AR004_MySQL_DataTable")) Is Nothing) Then
                MyBase.Tables.Add(New AR004_MySQL_DataTableDataTable(ds.Tables("AR004_MySQL_DataTable")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableAR001_MySQL_DataTable = CType(MyBase.Tables("AR001_MySQL_DataTable"),AR001_MySQL_DataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAR001_MySQL_DataTable) Is Nothing) Then
                Me.tableAR001_MySQL_DataTable.InitVars
            End If
        End If
        Me.tableAR002_MySQL_DataTable = CType(MyBase.Tables("AR002_MySQL_DataTable"),AR002_MySQL_DataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAR002_MySQL_DataTable) Is Nothing) Then
                Me.tableAR002_MySQL_DataTable.InitVars
            End If
        End If
        Me.tableAR003_MySQL_DataTable = CType(MyBase.Tables("AR003_MySQL_DataTable"),AR003_MySQL_DataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAR003_MySQL_DataTable) Is Nothing) Then
                Me.tableAR003_MySQL_DataTable.InitVars
            End If
        End If
        Me.tableAR004_MySQL_DataTable = CType(MyBase.Tables("AR004_MySQL_DataTable"),AR004_MySQL_DataTableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableAR004_MySQL_DataTable) Is Nothing) Then
                Me.tableAR004_MySQL_DataTable.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "mysqlReportDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/mysqlReportDS.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableAR001_MySQL_DataTable = New AR001_MySQL_DataTableDataTable()
        MyBase.Tables.Add(Me.tableAR001_MySQL_DataTable)
        Me.tableAR002_MySQL_DataTable = New AR002_MySQL_DataTableDataTable()
        MyBase.Tables.Add(Me.tableAR002_MySQL_DataTable)
        Me.tableAR003_MySQL_DataTable = New AR003_MySQL_DataTableDataTable()
        MyBase.Tables.Add(Me.tableAR003_MySQL_DataTable)
        Me.tableAR004_MySQL_DataTable = New AR004_MySQL_DataTableDataTable()
        MyBase.Tables.Add(Me.tableAR004_MySQL_DataTable)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAR001_MySQL_DataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAR002_MySQL_DataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAR003_MySQL_DataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeAR004_MySQL_DataTable() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As mysqlReportDS = New mysqlReportDS()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class AR001_MySQL_DataTableDataTable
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
        
        Private columnDEPRE_TYPE_THA As Global.System.Data.DataColumn
        
        Private columnDEPRE_RATE As Global.System.Data.DataColumn
        
        Private columnSTATUS As Global.System.Data.DataColumn
        
        Private columnSTATUS_DATE As Global.System.Data.DataColumn
        
        Private columnSTATUS_DETAIL As Global.System.Data.DataColumn
        
        Private columnLATEST_DEPRE_DATE As Global.System.Data.DataColumn
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "AR001_MySQL_DataTable"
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
        Public ReadOnly Property DEPRE_TYPE_THAColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPRE_TYPE_THA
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
        Public ReadOnly Property ALL_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnALL_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DEPRE_YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDEPRE_YEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ACC_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnACC_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PRE_DEPREColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRE_DEPRE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OLD_ASSET_CODEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOLD_ASSET_CODE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As AR001_MySQL_DataTableRow
            Get
                Return CType(Me.Rows(index),AR001_MySQL_DataTableRow)
            End Get
        End Property
        
        Public Event AR001_MySQL_DataTableRowChanging As AR001_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR001_MySQL_DataTableRowChanged As AR001_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR001_MySQL_DataTableRowDeleting As AR001_MySQL_DataTableRowChangeEventHandler
        
        Public Event AR001_MySQL_DataTableRowDeleted As AR001_MySQL_DataTableRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddAR001_MySQL_DataTableRow(ByVal row As AR001_MySQL_DataTableRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
