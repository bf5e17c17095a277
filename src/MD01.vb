' Maintains the asset-type list, where each type has an ID plus Thai and English names, in a form
' that shows all types in a grid and edits one type through three text boxes. The
' My.Settings.selectedServer value picks SQL Server or MySQL for every database step. Each
' provider has its own connection object, opened and closed around each call rather than kept
' open. Load sets the connection string and then initialData refills the grid's table. Saving and
' deleting call the MD01_SAVE and MD01_CANCEL stored procedures inside a transaction, and after
' success the form is cleared and the table reloaded. Focusing a grid row or leaving the ID box
' copies a row's values into the text boxes.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

Public Class MD01
    ''' <summary>
    ''' Both connections exist for the form's whole life, but Load gives a connection string only to
    ''' the one chosen by selectedServer, so the other is never opened.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass
    ''' <summary>
    ''' The column names selected here must match the ones getTypeInfo reads from the grid; rows
    ''' arrive sorted by TYPE_ID.
    ''' </summary>
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_THA, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"

    ''' <summary>
    ''' Reloads typeTable from typeSQL. Only the exact text "SQL Server" selects SQL Server; any
    ''' other setting goes to MySQL. The connection must already have its connection string from
    ''' Load.
    ''' </summary>
    Private Sub initialData()
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            mysqlconn.Close()
        End If
    End Sub

    Private Sub clearForm()
        tbxTypeID.Text = ""
        tbxTypeNameTHA.Text = ""
        tbxTypeNameENG.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the focused grid row's three columns into the text boxes; ToString turns a DBNull
    ''' cell into an empty string.
    ''' </summary>
    Private Sub getTypeInfo()
        tbxTypeID.Text = GridView1.GetFocusedRowCellValue("TYPE_ID").ToString()
        tbxTypeNameTHA.Text = GridView1.GetFocusedRowCellValue("TYPE_NAME_THA").ToString()
        tbxTypeNameENG.Text = GridView1.GetFocusedRowCellValue("TYPE_NAME_ENG").ToString()
    End Sub

    ''' <summary>
    ''' Checks the boxes in the order ID, Thai name, English name and stops at the first empty one,
    ''' showing an error and moving focus there. Only an empty string fails: a box holding just
    ''' spaces passes here, and the save then trims it to empty.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxTypeID.Text = "" Then
            g.sendError("กรุณากรอกรหัสประเภททรัพย์สิน")
            tbxTypeID.Focus()
            Return False
        End If

        If tbxTypeNameTHA.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายประเภททรัพย์สินภาษาไทย")
            tbxTypeNameTHA.Focus()
            Return False
        End If

        If tbxTypeNameENG.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายประเภททรัพย์สินภาษาอังกฤษ")
            tbxTypeNameENG.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Re-enables the main form's type-management menu item when this window closes.
    ''' </summary>
    Private Sub MD01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuTypeMng.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' The connection string has to be set before initialData opens the connection, so this order
    ''' must stay.
    ''' </summary>
    Private Sub MD01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If
        Me.Icon = main.Icon
        initialData()
        clearForm()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If checkData() = False Then
            Exit Sub
        End If

        ' result stays False unless the procedure call and commit complete. On any exception the
        ' transaction is rolled back and the message shown, and the form keeps its input for
        ' another try.
        Dim result As Boolean = False
        Dim P_RESULT As String = String.Empty
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim sqlTrans As SqlTransaction
            sqlTrans = sqlconn.BeginTransaction()
            Try
                Dim sqlCommand As SqlCommand = sqlconn.CreateCommand()
                sqlCommand.CommandText = "[MD01_SAVE]"
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Transaction = sqlTrans
                ' Values are trimmed before sending, so " A01 " is stored as "A01".
                sqlCommand.Parameters.AddWithValue("@P_TYPE_ID", tbxTypeID.Text.Trim())
                sqlCommand.Parameters.AddWithValue("@P_TYPE_NAME_THA", tbxTypeNameTHA.Text.Trim())
                sqlCommand.Parameters.AddWithValue("@P_TYPE_NAME_ENG", tbxTypeNameENG.Text.Trim())
                sqlCommand.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                ' @O_RESULT is a 255-character output the procedure fills. It can only be read
                ' after ExecuteNonQuery; this branch reads it after the commit, while the MySQL
                ' branch reads it before.
                sqlCommand.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                sqlCommand.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                sqlCommand.ExecuteNonQuery()
                sqlTrans.Commit()
                ' Under SQL Server this text is shown to the user as returned, with no code
                ' mapping.
                P_RESULT = sqlCommand.Parameters("@O_RESULT").Value.ToString().Trim()
                result = True
            Catch ex As Exception
                result = False
                sqlTrans.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim mysqlTrans As MySql.Data.MySqlClient.MySqlTransaction
            mysqlTrans = mysqlconn.BeginTransaction()
            Try
                Dim sqlCommand As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand()
                sqlCommand.CommandText = "MD01_SAVE"
                sqlCommand.CommandType = CommandType.StoredProcedure
                sqlCommand.Transaction = mysqlTrans
                sqlCommand.Parameters.AddWithValue("?P_TYPE_ID", tbxTypeID.Text.Trim())
                sqlCommand.Parameters.AddWithValue("?P_TYPE_NAME_THA", tbxTypeNameTHA.Text.Trim())
                sqlCommand.Parameters.AddWithValue("?P_TYPE_NAME_ENG", tbxTypeNameENG.Text.Trim())
                sqlCommand.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                sqlCommand.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                sqlCommand.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                sqlCommand.ExecuteNonQuery()
                P_RESULT = sqlCommand.Parameters("?O_RESULT").Value.ToString().Trim()
                mysqlTrans.Commit()
                result = True
            Catch ex As Exception
                result = False
                mysqlTrans.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' For MySQL the procedure returns a code: "0" is replaced by the added message and "1" by
        ' the updated message, while any other code is shown as returned. The setting is
        ' upper-cased first, so "MySQL" and "mysql" both match.
        If result = True Then
            If My.Settings.selectedServer.ToUpper() = "MYSQL" Then
                Select Case P_RESULT
                    Case "0"
                        P_RESULT = "เพิ่มข้อมูลประเภททรัพย์สินเรียบร้อย"
                    Case "1"
                        P_RESULT = "แก้ไขข้อมูลประเภททรัพย์สินเรียบร้อย"
                End Select
            End If
            g.sendOK(P_RESULT)
            clearForm()
            initialData()
        End If
    End Sub

    ''' <summary>
    ''' Delete still needs all three boxes filled to pass checkData, although only the ID and the
    ''' login user are sent. Nothing runs unless the user answers Yes to the confirmation.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If checkData() = False Then
            Exit Sub
        End If

        If g.sendYesNo("ต้องการลบข้อมูลประเภททรัพย์สินรหัส : " & tbxTypeID.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then

            Dim result As Boolean = False
            Dim P_RESULT As String = String.Empty
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Dim sqlTrans As SqlTransaction
                sqlTrans = sqlconn.BeginTransaction()
                Try
                    Dim sqlCommand As SqlCommand = sqlconn.CreateCommand()
                    sqlCommand.CommandText = "[MD01_CANCEL]"
                    sqlCommand.CommandType = CommandType.StoredProcedure
                    sqlCommand.Transaction = sqlTrans
                    sqlCommand.Parameters.AddWithValue("@P_TYPE_ID", tbxTypeID.Text.Trim())
                    sqlCommand.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    sqlCommand.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    sqlCommand.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                    sqlCommand.ExecuteNonQuery()
                    sqlTrans.Commit()
                    P_RESULT = sqlCommand.Parameters("@O_RESULT").Value.ToString().Trim()
                    result = True
                Catch ex As Exception
                    result = False
                    sqlTrans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.Open()
                Dim mysqlTrans As MySql.Data.MySqlClient.MySqlTransaction
                mysqlTrans = mysqlconn.BeginTransaction()
                Try
                    Dim sqlCommand As MySql.Data.MySqlClient.MySqlCommand = mysqlconn.CreateCommand()
                    ' Same transaction pattern as the save, with only the ID and user as inputs
                    ' and the same output parameter.
                    sqlCommand.CommandText = "MD01_CANCEL"
                    sqlCommand.CommandType = CommandType.StoredProcedure
                    sqlCommand.Transaction = mysqlTrans
                    sqlCommand.Parameters.AddWithValue("?P_TYPE_ID", tbxTypeID.Text.Trim())
                    sqlCommand.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    sqlCommand.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                    sqlCommand.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                    sqlCommand.ExecuteNonQuery()
                    mysqlTrans.Commit()
                    result = True
                    P_RESULT = sqlCommand.Parameters("?O_RESULT").Value.ToString().Trim()
                Catch ex As Exception
                    result = False
                    mysqlTrans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
            End If

            If result = True Then
                If My.Settings.selectedServer.Trim().ToUpper() = "MYSQL" Then
                    ' The MySQL codes map as follows: "0" means deleted, "-1" means the type was
                    ' not found, "-2" means assets still belong to the type, and "-3" means asset
                    ' groups still belong to it. Any other code passes through unchanged.
                    Select Case P_RESULT
                        Case "0"
                            P_RESULT = "ลบข้อมูลประเภททรัพย์สินเรียบร้อย"
                        Case "-1"
                            P_RESULT = "ไม่พบข้อมูลประเภททรัพย์สินดังกล่าวในระบบ"
                        Case "-2"
                            P_RESULT = "ไม่สามารถลบข้อมูลประเภททรัพย์สินได้เนื่องจากยังมีทรัพย์สินอย่างน้อย 1 รายการที่ยังคงอยู่ในประเภททรัพย์สินนี้"
                        Case "-3"
                            P_RESULT = "ไม่สามารถลบข้อมูลประเภททรัพย์สินได้เนื่องจากยังมีกลุ่มทรัพย์สินอย่างน้อย 1 กลุ่มที่ยังคงอยู่ในประเภททรัพย์สินนี้"
                    End Select
                End If
                g.sendOK(P_RESULT)
                clearForm()
                initialData()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reloads as well as clears, so the grid also shows rows saved since the last load.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearForm()
        initialData()
    End Sub

    ''' <summary>
    ''' An empty ID is ignored. A result above -1 is used as the grid row handle for this ID, so
    ''' getTypeInfo runs and the grid focus moves to that row. Otherwise the name boxes are cleared
    ''' but the typed ID is kept, so a new type can be entered under it and saved.
    ''' </summary>
    Private Sub tbxTypeID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxTypeID.Leave
        If tbxTypeID.Text = "" Then Exit Sub
        Dim result As Integer = g.findGridItem(GridView1, "TYPE_ID", tbxTypeID.Text)
        If result > -1 Then
            getTypeInfo()
            GridView1.FocusedRowHandle = result
        Else
            Dim typeID As String = tbxTypeID.Text
            clearForm()
            tbxTypeID.Text = typeID
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the grid has rows and exactly one row is selected; otherwise the boxes keep
    ''' their text. `And` evaluates both conditions every time. A negative first selected handle
    ''' clears the form instead of reading a row.
    ''' </summary>
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim index As Integer = GridView1.GetSelectedRows(0)
            If index > -1 Then
                getTypeInfo()
            Else
                clearForm()
            End If
        End If
    End Sub
End Class
