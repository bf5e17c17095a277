' A small working stand-in for Crystal Reports (CrystalDecisions.*), which can't be had here.
' No .rpt is read: the object model takes every call, and CrystalReportViewer shows the DataTable
' given through SetDataSource and the parameter values given through ParameterFieldInfo.

Namespace CrystalDecisions.Shared

    Public Enum ConnectionInfoType
        Unknown
        SQL
    End Enum

    Public Class ConnectionInfo
        Public Property AllowCustomConnection As Boolean
        Public Property ServerName As String = ""
        Public Property DatabaseName As String = ""
        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property Type As ConnectionInfoType
    End Class

    Public Class TableLogOnInfo
        Public Property ConnectionInfo As New ConnectionInfo
    End Class

    Public Class TableLogOnInfos
        Inherits List(Of TableLogOnInfo)
    End Class

    Public Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Property Value As Object

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString)
        End Function
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    Public Interface IParameterField
    End Interface

    Public Class ParameterField
        Implements IParameterField
        Public Property ParameterFieldName As String = ""
        Public ReadOnly Property CurrentValues As New ParameterValues
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

    Public Class RequestContext
    End Class

    Public Class ExportOptions
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class Table
        Public Property Name As String = ""
        Public Property Location As String = ""
        Public ReadOnly Property LogOnInfo As New CrystalDecisions.Shared.TableLogOnInfo

        Public Sub ApplyLogOnInfo(ByVal info As CrystalDecisions.Shared.TableLogOnInfo)
            LogOnInfo.ConnectionInfo = info.ConnectionInfo
        End Sub
    End Class

    ''' <summary>Empty: the tables would come from the .rpt design.</summary>
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    Public Class Section
    End Class

    Public Class Sections
        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                ' Any index gives a new, empty Section in this stub, while the real Crystal
                ' Reports collection gives the report's own section at that index.
                Return New Section
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections
    End Class

    Public Class ParameterFieldDefinition
        Implements CrystalDecisions.Shared.IParameterField
    End Class

    Public Class ParameterFieldDefinitions
        Default Public ReadOnly Property Item(ByVal index As Integer) As ParameterFieldDefinition
            Get
                ' Any index gives a new, empty definition in this stub, with no name or values,
                ' while the real collection gives the parameter field defined in the report.
                Return New ParameterFieldDefinition
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        ''' <summary>What SetDataSource was given; CrystalReportViewer shows it.</summary>
        Friend Data As Object

        Public Overridable Property ResourceName As String = ""
        Public ReadOnly Property Database As New Database
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition

        ''' <summary>
        ''' The body is empty in this stub, so it never checks a connection or throws, unlike
        ''' Crystal Reports, which verifies the report's database.
        ''' </summary>
        Public Sub VerifyDatabase()
        End Sub

        Public Sub SetDataSource(ByVal dataSource As Object)
            Data = dataSource
        End Sub

        ''' <summary>Lets go of the data it was given.</summary>
        Public Sub Close()
            Data = Nothing
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(ByVal request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    ''' <summary>Shows the report's parameter values above the rows of its data table.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private ReadOnly lblParams As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Padding = New Padding(4)}
        Private source As Object

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(lblParams)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property ShowRefreshButton As Boolean = True
        Public Property SelectionFormula As String = ""
        Public Property ViewTimeSelectionFormula As String = ""
        Public Property ParameterFieldInfo As CrystalDecisions.Shared.ParameterFields

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                source = value
                Dim doc = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                Dim lines As New List(Of String)
                If doc IsNot Nothing Then lines.Add(doc.ResourceName)
                If ParameterFieldInfo IsNot Nothing Then
                    For Each pf In ParameterFieldInfo
                        lines.Add(pf.ParameterFieldName & " = " & String.Join(", ", pf.CurrentValues))
                    Next
                End If
                lblParams.Text = String.Join(Environment.NewLine, lines)
                grid.DataSource = If(doc Is Nothing, Nothing, doc.Data)
            End Set
        End Property
    End Class

End Namespace
