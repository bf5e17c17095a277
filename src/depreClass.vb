''' <summary>
''' Returns a rate for a depreciation type: SL gives 100/life, so a life of 5 gives 20. DB doubles
''' that. Any other type gives 0.
''' </summary>
Public Class depreClass

    Private _depreRate As Decimal

    Function getDepreRate(ByVal depreType As String, ByVal life As Integer) As Decimal
        Select Case depreType
            Case "SL"
                Return 100 / Convert.ToDecimal(life)
            Case "DB"
                Return 200 / Convert.ToDecimal(life)
            Case "SYD"
                Return 0
            Case Else
                Return 0
        End Select

    End Function

End Class
