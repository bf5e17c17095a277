''' <summary>
''' Holds ten auto-implemented String properties with no logic or validation, so every value,
''' including range bounds and defaults, stays unparsed text and starts as Nothing.
''' </summary>
Public Class report

    Public Property reportID As String
    Public Property paramID As String
    Public Property paramName As String
    Public Property paramDesc As String
    Public Property paramNo As String
    Public Property requireValid As String
    Public Property calPattern As String
    Public Property defaultValue As String
    Public Property rangeValidFrom As String
    Public Property rangeValidTo As String

End Class
