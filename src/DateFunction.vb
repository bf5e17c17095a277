' Converts dates between the day/month/year text shown to users and the year-month-day text used
' for the database, and checks whether a year and month are marked as locked. The date helpers
' catch their own errors, show them in a message box and return an empty string, so callers get
' either a converted value or "". The lock check builds its connection from the module's shared
' dbClass instance.
Imports System.Data.SqlClient

Module DateFunction

    Dim d As New dbClass
    ''' <summary>
    ''' Expects "day/month/year"; the year is left-padded to four digits and month and day to two.
    ''' Input with fewer than two slashes throws on the index, is caught, and gives "".
    ''' </summary>
    Function ThDate2DBDate(ByVal ThDate As String) As String
        ThDate2DBDate = ""
        If ThDate = "" Then Exit Function
        Try
            ' This local array hides the module-level dbClass field of the same name inside this
            ' function.
            Dim d() As String
            d = ThDate.Split("/")
            ThDate2DBDate = d(2).PadLeft(4, "0") & "-" & d(1).PadLeft(2, "0") & "-" & d(0).PadLeft(2, "0")
        Catch ee As Exception
            MsgBox(ee.Message)
        End Try
    End Function

    Function DBDate2ThDate(ByVal DBDate As String) As String
        DBDate2ThDate = ""
        If DBDate = "" Then Exit Function
        Try
            Dim d() As String
            d = DBDate.Split("-")
            ' Only reverses the three parts; unlike ThDate2DBDate it adds no zero padding.
            DBDate2ThDate = d(2) & "/" & d(1) & "/" & d(0)
        Catch ee As Exception
            MsgBox(ee.Message)
        End Try
    End Function

    Function THDateNow() As String
        ' Day and month are padded to two digits; the year is written as is.
        THDateNow = DateTime.Now.Day.ToString("00") & "/" & DateTime.Now.Month.ToString("00") & "/" & DateTime.Now.Year.ToString
    End Function

    Function IsYearMonthLocked(ByVal Year As String, ByVal Month As String) As Boolean
        IsYearMonthLocked = False
        Dim sqlconnc As New SqlConnection(d.getSqlConnectionString)
        Try
            sqlconnc.Open()
            Dim sqlcmd As SqlCommand = sqlconnc.CreateCommand
            sqlcmd.CommandText = "select LOCK_FLAG from CS_YEARMONTH_LOCK where LOCK_YEAR = @LOCK_YEAR and LOCK_MONTH = @LOCK_MONTH"
            sqlcmd.Parameters.AddWithValue("@LOCK_YEAR", Year)
            sqlcmd.Parameters.AddWithValue("@LOCK_MONTH", Month)
            Dim objReader As SqlDataReader = sqlcmd.ExecuteReader
            ' Only the first matching row is read, and only a LOCK_FLAG of exactly "*" counts as
            ' locked; no row, a null flag or any error leaves the result False.
            If objReader.Read Then
                If objReader("LOCK_FLAG").ToString = "*" Then
                    IsYearMonthLocked = True
                End If
            End If
        Catch ee As Exception
            MsgBox(ee.Message)
        Finally
            sqlconnc.Close()
        End Try
    End Function


End Module
