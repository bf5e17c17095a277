Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Joins the tests to the program as its start does: main's default instance shows the log-in,
''' the log-in is answered on the MariaDB entry of ServerConfig.ini, and menus are clicked on
''' main's menu strip. Message boxes are read and answered by a timer while they are shown.
''' </summary>
Friend Module TestHost

    Public Const Connection As String = "server=localhost;uid=asset;pwd=YOUR_PASSWORD;database=asset;charset=utf8"

    ''' <summary>The texts of the message boxes shown so far.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>What a Yes/No box is answered.</summary>
    Public Answer As DialogResult = DialogResult.Yes

    Private WithEvents watcher As Timer

    Public ReadOnly Property Forms As Global.ASSET_MANAGER.My.MyProject.MyForms
        Get
            Return Global.ASSET_MANAGER.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Empties every table and puts back the first administrator login.</summary>
    Public Sub ResetDatabase()
        Using conn As New MySqlConnection(Connection)
            conn.Open()
            Dim tables As New List(Of String)
            Using r = New MySqlCommand("SELECT TABLE_NAME FROM information_schema.TABLES WHERE TABLE_SCHEMA = 'asset' AND TABLE_TYPE = 'BASE TABLE'", conn).ExecuteReader
                While r.Read : tables.Add(r.GetString(0)) : End While
            End Using
            For Each t In tables
                Execute("DELETE FROM " & t)
            Next
            Execute(IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "01_tables.sql")).Single(Function(l) l.StartsWith("INSERT INTO ASSET_SYSTEM_USER")).TrimEnd(";"c))
        End Using
    End Sub

    ''' <summary>Runs SQL on the test database; ?p0, ?p1 ... take the values.</summary>
    Public Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using conn As New MySqlConnection(Connection)
            conn.Open()
            Dim cmd As New MySqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("?p" & i, values(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using conn As New MySqlConnection(Connection)
            conn.Open()
            Dim cmd As New MySqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("?p" & i, values(i))
            Next
            Dim v = cmd.ExecuteScalar()
            Return If(TypeOf v Is DBNull, Nothing, v)
        End Using
    End Function

    ''' <summary>Starts main as the program does and logs in through the log-in form.</summary>
    Public Function Login(Optional ByVal user As String = "ADMIN", Optional ByVal password As String = "ADMIN") As Global.ASSET_MANAGER.main
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        StartWatching()
        Dim m = Forms.main
        If m.Visible Then Return m
        m.Show()
        Pump()
        Dim l = Forms.login
        l.tbxUserID.Text = user
        l.tbxPassword.Text = password
        l.btnLogin.PerformClick()
        Pump()
        Return Forms.main
    End Function

    ''' <summary>Closes every window of the program (main logs out when it closes).</summary>
    Public Sub CloseAll()
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Pump()
    End Sub

    ''' <summary>Clicks the menu item of main whose name is given (e.g. "mnuAM02").</summary>
    Public Sub ClickMenu(ByVal name As String)
        Dim item = FindMenu(Forms.main.MainMenuStrip.Items, name)
        Assert.True(item IsNot Nothing, "no menu item " & name)
        item.PerformClick()
        Pump()
    End Sub

    Private Function FindMenu(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each item As ToolStripItem In items
            If item.Name = name Then Return item
            If TypeOf item Is ToolStripDropDownItem Then
                Dim found = FindMenu(CType(item, ToolStripDropDownItem).DropDownItems, name)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The open window of the given type.</summary>
    Public Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault
    End Function

    Public Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>The last message shown since the list was cleared, or "".</summary>
    Public Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub StartWatching()
        If watcher IsNot Nothing Then Exit Sub
        watcher = New Timer With {.Interval = 50}
        watcher.Start()
    End Sub

    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        For Each f In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                Messages.Add(CStr(text))
                Dim buttons = CType(f.GetType.GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(buttons = MessageBoxButtons.YesNo, Answer, DialogResult.OK)
            End If
        Next
    End Sub

End Module

''' <summary>
''' Each test starts on a fresh database with no messages read and Yes as the answer, and closes
''' every window when it ends.
''' </summary>
Public MustInherit Class ScreenTest
    Implements IDisposable

    Protected Sub New()
        ResetDatabase()
        Messages.Clear()
        Answer = DialogResult.Yes
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub
End Class
