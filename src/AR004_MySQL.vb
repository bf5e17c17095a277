''' <summary>
''' The AR004_MySQL.rpt report. Only the resource name is given here; the parameters are set by name from
''' the viewer.
''' </summary>
Public Class AR004_MySQL
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The returned name must match the embedded report resource. Assigned values are discarded.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "AR004_MySQL.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
End Class
