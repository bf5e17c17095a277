' Maintains asset storage locations on a form. It loads ASSET_LOCATION into locationTable for the
' grid, copies the focused row into three text boxes, and sends saves and deletions to the
' MD03_SAVE and MD03_CANCEL stored procedures. My.Settings.selectedServer picks a SQL Server or a
' MySQL connection for each database step, and both take their connection string from
' d.getSqlConnectionString at load. Each operation opens the shared connection, does its work and
' closes it again, so no connection stays open between events. After a successful save or delete
' the boxes are emptied and the table is reloaded.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient


Public Class MD03
    ''' <summary>
    ''' Only one of these two connections gets a connection string, chosen in MD03_Load; the other
    ''' stays unused while the setting keeps its value.
    ''' </summary>
    Private sqlconn As New SqlConnection
    Private mysqlconn As New MySqlConnection
    Private g As New generalClass
    Private d As New dbClass
    ''' <summary>
    ''' getLocInfo reads these three column names, so renaming any of them here needs the same
    ''' change there.
    ''' </summary>
    Private locSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_THA, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"

    ''' <summary>
    ''' Refills locationTable from locSQL on the selected server, opening and closing the connection
    ''' around the single fill. It depends on MD03_Load having set the connection string first.
    ''' </summary>
    Private Sub initialData()
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, locSQL, locationTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, locSQL, locationTable)
            mysqlconn.Close()
        End If
    End Sub
    Private Sub clearForm()
        tbxLocID.Text = ""
        tbxLocNameTHA.Text = ""
        tbxLocNameENG.Text = ""
    End Sub
    ''' <summary>
    ''' Copies the grid's focused row into the boxes; ToString turns a DBNull cell into an empty
    ''' string, which checkData then rejects.
    ''' </summary>
    Private Sub getLocInfo()
        tbxLocID.Text = GridView1.GetFocusedRowCellValue("LOCATION_ID").ToString
        tbxLocNameTHA.Text = GridView1.GetFocusedRowCellValue("LOCATION_NAME_THA").ToString
        tbxLocNameENG.Text = GridView1.GetFocusedRowCellValue("LOCATION_NAME_ENG").ToString
    End Sub
    ''' <summary>
    ''' Checks the boxes in on-screen order and stops at the first empty one, showing its message
    ''' and moving focus to it. Only an exactly empty Text fails, so a box holding just spaces
    ''' passes here and reaches the procedures as an empty string after Trim. Delete runs this check
    ''' too, so both names must be filled even though only the ID is sent.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxLocID.Text = "" Then
            g.sendError("กรุณากรอกรหัสสถานที่")
            tbxLocID.Focus()
            Return False
        End If

        If tbxLocNameTHA.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายสถานที่ภาษาไทย")
            tbxLocNameTHA.Focus()
            Return False
        End If

        If tbxLocNameENG.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายสถานที่ภาษาอังกฤษ")
            tbxLocNameENG.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub MD03_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuLocMng.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' The connection string has to be set before initialData opens the connection.
    ''' </summary>
    Private Sub MD03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        Me.Icon = main.Icon

        initialData()
        clearForm()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Acts only when the grid has rows and exactly one row is selected; a negative handle from
        ' GetSelectedRows empties the boxes instead of reading the focused row.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim rowID As Integer = GridView1.GetSelectedRows()(0)

            If rowID > -1 Then
                getLocInfo()
            Else
                clearForm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks the typed ID up in the grid's LOCATION_ID column. A match loads that location and
    ''' moves grid focus to it, while an unknown ID keeps the typed text and blanks both names for a
    ''' new entry.
    ''' </summary>
    Private Sub tbxLocID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLocID.Leave
        If tbxLocID.Text = "" Then
            Exit Sub
        End If

        ' findGridItem gives -1 when no row holds the ID; any other value is used as a row handle.
        Dim rowHandle As Integer = g.findGridItem(GridView1, "LOCATION_ID", tbxLocID.Text)
        If rowHandle > -1 Then
            'found
            getLocInfo()
            GridView1.FocusedRowHandle = rowHandle
        Else
            'not found
            Dim loc_id As String = tbxLocID.Text

            clearForm()
            tbxLocID.Text = loc_id
        End If
    End Sub

    ''' <summary>
    ''' Sends the three trimmed values and the login user to MD03_SAVE inside a transaction and
    ''' reads back O_RESULT, up to 255 characters. Any exception rolls back, shows its message and
    ''' leaves result False, so the boxes keep what the user typed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If checkData() = False Then
            Exit Sub
        End If

        Dim result As Boolean = False
        Dim resultMessage As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim tran As SqlTransaction
            tran = sqlconn.BeginTransaction

            Try
                Dim cmd As SqlCommand

                cmd = sqlconn.CreateCommand
                cmd.CommandText = "[MD03_SAVE]"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran
                cmd.Parameters.AddWithValue("@P_LOCATION_ID", tbxLocID.Text.Trim)
                cmd.Parameters.AddWithValue("@P_LOCATION_NAME_THA", tbxLocNameTHA.Text.Trim)
                cmd.Parameters.AddWithValue("@P_LOCATION_NAME_ENG", tbxLocNameENG.Text.Trim)
                cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)

                cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                tran.Commit()

                resultMessage = cmd.Parameters("@O_RESULT").Value.ToString.Trim
                result = True
            Catch ex As Exception
                result = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim tran As MySqlTransaction
            tran = mysqlconn.BeginTransaction

            Try
                Dim cmd As MySqlCommand

                cmd = mysqlconn.CreateCommand
                cmd.CommandText = "MD03_SAVE"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran
                ' MySQL parameters use the ? prefix where SQL Server uses @; the names after the
                ' prefix are the same.
                cmd.Parameters.AddWithValue("?P_LOCATION_ID", tbxLocID.Text.Trim)
                cmd.Parameters.AddWithValue("?P_LOCATION_NAME_THA", tbxLocNameTHA.Text.Trim)
                cmd.Parameters.AddWithValue("?P_LOCATION_NAME_ENG", tbxLocNameENG.Text.Trim)
                cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                resultMessage = cmd.Parameters("?O_RESULT").Value.ToString.Trim

                tran.Commit()
                result = True
            Catch ex As Exception
                result = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        If result = True Then
            ' Only MySQL's output is treated as a code: "0" becomes the insert message and "1" the
            ' update message. Any other text, and every SQL Server output, is shown as returned.
            ' This check ignores case, but the branch above needs exactly "SQL Server". A
            ' different setting value therefore uses MySQL but skips this mapping unless it is
            ' some casing of MYSQL.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case resultMessage
                    Case "0"
                        'insert new location successful
                        resultMessage = "เพิ่มข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                    Case "1"
                        'update location successful
                        resultMessage = "แก้ไขข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                End Select
            End If

            g.sendOK(resultMessage)
            ' The form is cleared before the reload, so no stale ID stays beside the refreshed
            ' grid.
            clearForm()
            initialData()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the location in tbxLocID through MD03_CANCEL after a Yes/No confirmation, and any
    ''' answer other than Yes stops here. The Try blocks never set result True, so the check after
    ''' them decides from resultMessage alone.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If checkData() = False Then
            Exit Sub
        End If

        If g.sendYesNo("ต้องการลบข้อมูลสถานที่เก็บทรัพย์สินรหัส : " & tbxLocID.Text & " หรือไม่?") <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        Dim result As Boolean = False
        Dim resultMessage As String = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim tran As SqlTransaction
            tran = sqlconn.BeginTransaction

            Try
                Dim cmd As SqlCommand

                cmd = sqlconn.CreateCommand
                cmd.CommandText = "[MD03_CANCEL]"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran
                cmd.Parameters.AddWithValue("@P_LOCATION_ID", tbxLocID.Text.Trim)
                cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)

                cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                tran.Commit()

                resultMessage = cmd.Parameters("@O_RESULT").Value.ToString.Trim
            Catch ex As Exception
                result = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim tran As MySqlTransaction
            tran = mysqlconn.BeginTransaction

            Try
                Dim cmd As MySqlCommand

                cmd = mysqlconn.CreateCommand
                cmd.CommandText = "MD03_CANCEL"
                cmd.CommandType = CommandType.StoredProcedure
                cmd.Transaction = tran
                cmd.Parameters.AddWithValue("?P_LOCATION_ID", tbxLocID.Text.Trim)
                cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)

                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                resultMessage = cmd.Parameters("?O_RESULT").Value.ToString.Trim

                tran.Commit()
            Catch ex As Exception
                result = False
                tran.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' Only an output of "0" counts as a deletion; any other text is shown as an error. MySQL's
        ' codes go on to their messages below. After a caught exception resultMessage is still
        ' empty and its message has been shown already.
        If resultMessage = "0" Or (My.Settings.selectedServer.ToUpper = "MYSQL" And resultMessage <> "") Then
            result = True
        ElseIf resultMessage <> "" Then
            g.sendError(resultMessage)
            result = False
        End If

        If result = True Then
            ' For MySQL, "0" becomes the deleted message, "-1" the not-found message and "-2" the
            ' still-in-use message. Any non-empty MySQL output set result True above, so all three
            ' are shown through sendOK and followed by a clear and reload. For example, "-2" gives
            ' result True, maps to the in-use text and then reloads the grid. With SQL Server only
            ' "0" gets here, and it is shown unchanged.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case resultMessage
                    Case "0"
                        'delete successful
                        resultMessage = "ลบข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                    Case "-1"
                        'not found id
                        resultMessage = "ไม่พบข้อมูลสถานที่เก็บทรัพย์สินนี้ในระบบ"
                    Case "-2"
                        'some property reference this location
                        resultMessage = "ไม่สามารถลบข้อมูลสถานที่เก็บทรัพย์สินได้เนื่องจากมีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในสถานที่เก็บทรัพย์สินนั้น"
                End Select
            End If

            g.sendOK(resultMessage)
            clearForm()
            initialData()
        End If
    End Sub

    ''' <summary>
    ''' Empties the boxes and reloads the grid, which picks up any rows changed since the last load.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearForm()
        initialData()
    End Sub


End Class
