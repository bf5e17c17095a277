''' <summary>
''' Gives a yearly depreciation rate in percent: "SL" life 5 gives 20, "DB" life 5 gives 40, and
''' "SYD" or any unknown type gives 0.
''' </summary>
Public Class depreClass
    Dim _depreRate As Decimal

    Public Function getDepreRate(ByVal depreType As String, ByVal life As Integer) As Decimal
        Dim depreRate As Decimal
        Select Case depreType
            Case "SL"
                depreRate = 100 / Convert.ToDecimal(life)
            Case "DB"
                depreRate = 200 / Convert.ToDecimal(life)
            Case "SYD"
                depreRate = 0
        End Select
        Return depreRate
    End Function
End Class
