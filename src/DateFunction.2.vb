' Converts dates between day/month/year text and year-month-day text, gives today's date as
' day/month/year, and looks up whether a year and month are locked in the database. The lock check
' builds its connection string from the module's shared dbClass instance. Each function catches
' its own errors, shows the message in a message box and returns its default of an empty string or
' False.
Imports System.Data.SqlClient

Module DateFunction
    Dim d As New dbClass

    Public Function ThDate2DBDate(ByVal ThDate As String) As String
        'แปลงวันที่จาก วว/ดด/ปปปป เป็น ปปปป-ดด-วว
        If ThDate = "" Then Return ""
        Dim tmpDate As String = ""
        Dim dtArr() As String
        Try
            dtArr = ThDate.Split("/")
            ' Day and month are padded to two digits and the year to four, so "5/3/2024" becomes
            ' "2024-03-05"; input with fewer than three parts fails on the index and returns "".
            tmpDate = dtArr(2).PadLeft(4, "0") & "-" & dtArr(1).PadLeft(2, "0") & "-" & dtArr(0).PadLeft(2, "0")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return tmpDate
    End Function

    Public Function DBDate2ThDate(ByVal DBDate As String) As String
        'แปลงวันที่จาก ปปปป-ดด-วว เป็น วว/ดด/ปปปป
        If DBDate = "" Then Return ""
        Dim tmpDate As String = ""
        Dim dtArr() As String
        Try
            dtArr = DBDate.Split("-")
            ' No padding is added, and any time after the day stays attached, so "2024-03-05
            ' 10:00" gives "05 10:00/03/2024".
            tmpDate = dtArr(2) & "/" & dtArr(1) & "/" & dtArr(0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return tmpDate
    End Function

    Public Function THDateNow() As String
        ' DateTime.Year is always Gregorian, so the year comes back in that calendar whatever the
        ' current culture is.
        Return DateTime.Now.Day.ToString("00") & "/" & DateTime.Now.Month.ToString("00") & "/" & DateTime.Now.Year.ToString()
    End Function

    Public Function IsYearMonthLocked(ByVal Year As String, ByVal Month As String) As Boolean
        Dim result As Boolean = False
        Dim sqlConn As New SqlConnection(d.getSqlConnectionString())
        Try
            sqlConn.Open()
            Dim sqlComm As SqlCommand = sqlConn.CreateCommand
            sqlComm.CommandText = "select LOCK_FLAG from CS_YEARMONTH_LOCK where LOCK_YEAR = @LOCK_YEAR and LOCK_MONTH = @LOCK_MONTH"
            sqlComm.Parameters.AddWithValue("@LOCK_YEAR", Year)
            sqlComm.Parameters.AddWithValue("@LOCK_MONTH", Month)
            Dim rd As SqlDataReader = sqlComm.ExecuteReader()
            ' Only the first matching row is read, and only a flag of exactly "*" counts as
            ' locked; no row, any other flag or an error gives False.
            If rd.Read() = True Then
                If rd("LOCK_FLAG").ToString() = "*" Then
                    result = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sqlConn.Close()
        End Try
        Return result
    End Function
End Module
