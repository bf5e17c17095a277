Imports System.IO

''' <summary>
''' Reads a Windows-style .ini file (sections, key=value, ; comments). The path is taken against
''' the working folder, so ".\ServerConfig.ini" and "ServerConfig.ini" name the same file. Section
''' and key names are matched without regard to case.
''' </summary>
Public Class IniFile

    Private _path As String

    Public Sub New(ByVal path As String)
        _path = System.IO.Path.GetFullPath(path.Replace("\", System.IO.Path.DirectorySeparatorChar))
    End Sub

    ''' <summary>True when the file exists.</summary>
    Public ReadOnly Property IsCFGFileExit() As Boolean
        Get
            Return File.Exists(_path)
        End Get
    End Property

    ''' <summary>The value of key in section, or defaultValue when the file, section or key is missing.</summary>
    Public Function GetString(ByVal section As String, ByVal key As String, ByVal defaultValue As String) As String
        If Not IsCFGFileExit Then Return defaultValue
        Dim current As String = ""
        For Each raw As String In File.ReadAllLines(_path)
            Dim line As String = raw.Trim
            If line = "" OrElse line.StartsWith(";") OrElse line.StartsWith("#") Then Continue For
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                current = line.Substring(1, line.Length - 2).Trim
            ElseIf String.Equals(current, section, StringComparison.OrdinalIgnoreCase) AndAlso line.Contains("=") Then
                Dim eq As Integer = line.IndexOf("=")
                If String.Equals(line.Substring(0, eq).Trim, key, StringComparison.OrdinalIgnoreCase) Then
                    Return line.Substring(eq + 1).Trim
                End If
            End If
        Next
        Return defaultValue
    End Function

End Class
