''' <summary>
''' Maintains asset type records (an ID, a Thai name and an English name) against either SQL Server
''' or MySQL, chosen by the selectedServer setting. On load the form sets the connection string,
''' fills the grid's table through initialData and empties the text boxes. Focusing a grid row, or
''' leaving the ID box on a known ID, copies that row into the boxes. Save and delete first validate
''' the boxes, then run a stored procedure inside a transaction on a connection opened only for that
''' call. They then show the procedure's output message and clear and reload the form. Both
''' connection fields are shared by every method, so each block opens and closes its own use of
''' them.
''' </summary>
Public Class MD01
    '-- Private Variable zone --
    Private sqlconn As New System.Data.SqlClient.SqlConnection
    Private mysqlconn As New MySql.Data.MySqlClient.MySqlConnection
    Private g As New generalClass
    Private d As New dbClass
    ''' <summary>
    ''' One query serves both servers, and its ORDER BY keeps the grid sorted by TYPE_ID after every
    ''' reload.
    ''' </summary>
    Private typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_THA, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"

    '-- Private Sub zone --
    Private Sub initialData()
        ' Only the exact text "SQL Server" picks SQL Server; any other setting value takes the
        ' MySQL branch.
        If My.Settings.selectedServer = "SQL Server" Then
            ' Open sits before the Try, so a failed open never reaches Close. The Finally closes
            ' the connection even if the fill throws.
            sqlconn.Open()
            Try
                g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Try
                g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
            Finally
                mysqlconn.Close()
            End Try
        End If
    End Sub

    Private Sub clearForm()
        tbxTypeID.Text = ""
        tbxTypeNameTHA.Text = ""
        tbxTypeNameENG.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the focused row's three columns into the boxes. Both callers reach it only after a
    ''' row handle has been checked or set.
    ''' </summary>
    Private Sub getTypeInfo()
        tbxTypeID.Text = GridView1.GetFocusedRowCellValue("TYPE_ID").ToString
        tbxTypeNameTHA.Text = GridView1.GetFocusedRowCellValue("TYPE_NAME_THA").ToString
        tbxTypeNameENG.Text = GridView1.GetFocusedRowCellValue("TYPE_NAME_ENG").ToString
    End Sub

    ''' <summary>
    ''' Checks the boxes in the order ID, Thai name, English name. Only the first empty one gets an
    ''' error and the focus, so the user sees one message at a time. The test is against "" without
    ''' trimming, so a box holding only spaces passes, although save then sends it trimmed.
    ''' </summary>
    Private Function checkData() As Boolean
        If tbxTypeID.Text = "" Then
            g.sendError("กรุณากรอกรหัสประเภททรัพย์สิน")
            tbxTypeID.Focus()
            Return False
        ElseIf tbxTypeNameTHA.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายประเภททรัพย์สินภาษาไทย")
            tbxTypeNameTHA.Focus()
            Return False
        ElseIf tbxTypeNameENG.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายประเภททรัพย์สินภาษาอังกฤษ")
            tbxTypeNameENG.Focus()
            Return False
        Else
            Return True
        End If
    End Function

    '-- Control zone --
    Private Sub MD01_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing the form re-enables its own menu entry on the main form and then the rest of the
        ' menus.
        main.mnuTypeMng.Enabled = True
        g.enableAllMenu()
    End Sub

    Private Sub MD01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If
        ' The form borrows the main form's icon.
        Me.Icon = main.Icon
        Call initialData()
        ' clearForm runs after the reload so the boxes start empty, even if the reload moved the
        ' grid focus and filled them.
        Call clearForm()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing touches the database unless all three boxes are filled.
        If Not checkData() Then Exit Sub
        Dim Message As String
        Dim exeComplete As Boolean = False
        Message = String.Empty
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim transaction As System.Data.SqlClient.SqlTransaction
            ' The transaction begins before the Try so that the Catch always has a transaction
            ' object to roll back.
            transaction = sqlconn.BeginTransaction()
            Try
                Dim saveComm As System.Data.SqlClient.SqlCommand
                saveComm = sqlconn.CreateCommand
                ' SQL Server gets the bracket-quoted procedure name; the MySQL branch uses the
                ' bare name.
                saveComm.CommandText = "[MD01_SAVE]"
                saveComm.CommandType = CommandType.StoredProcedure
                saveComm.Transaction = transaction
                saveComm.Parameters.AddWithValue("@P_TYPE_ID", tbxTypeID.Text.Trim)
                saveComm.Parameters.AddWithValue("@P_TYPE_NAME_THA", tbxTypeNameTHA.Text.Trim)
                saveComm.Parameters.AddWithValue("@P_TYPE_NAME_ENG", tbxTypeNameENG.Text.Trim)
                saveComm.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                ' This output parameter of up to 255 characters carries the procedure's result
                ' text back to the form.
                saveComm.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                saveComm.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                saveComm.ExecuteNonQuery()
                transaction.Commit()
                ' On SQL Server the result is read after the commit and later shown exactly as
                ' returned.
                Message = saveComm.Parameters("@O_RESULT").Value.ToString.Trim
                exeComplete = True
            Catch ex As Exception
                exeComplete = False
                transaction.Rollback()
                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim transaction As MySql.Data.MySqlClient.MySqlTransaction
            transaction = mysqlconn.BeginTransaction()
            Try
                Dim saveComm As MySql.Data.MySqlClient.MySqlCommand
                saveComm = mysqlconn.CreateCommand
                saveComm.CommandText = "MD01_SAVE"
                saveComm.CommandType = CommandType.StoredProcedure
                saveComm.Transaction = transaction
                ' MySQL parameters use the "?" prefix instead of "@", with the same names and
                ' values as the SQL Server branch.
                saveComm.Parameters.AddWithValue("?P_TYPE_ID", tbxTypeID.Text.Trim)
                saveComm.Parameters.AddWithValue("?P_TYPE_NAME_THA", tbxTypeNameTHA.Text.Trim)
                saveComm.Parameters.AddWithValue("?P_TYPE_NAME_ENG", tbxTypeNameENG.Text.Trim)
                saveComm.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                saveComm.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                saveComm.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                saveComm.ExecuteNonQuery()
                ' Here the result is read before the commit.
                Message = saveComm.Parameters("?O_RESULT").Value.ToString.Trim
                transaction.Commit()
                exeComplete = True
            Catch ex As Exception
                exeComplete = False
                transaction.Rollback()
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try

        End If
        If exeComplete Then
            ' Only a setting equal to "MYSQL", ignoring case, maps result codes to messages. "0"
            ' becomes the added message and "1" the updated message. Any other code, or any other
            ' server name that took the MySQL branch, is shown as returned.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case Message
                    Case "0"
                        Message = "เพิ่มข้อมูลประเภททรัพย์สินเรียบร้อย"
                    Case "1"
                        Message = "แก้ไขข้อมูลประเภททรัพย์สินเรียบร้อย"
                End Select
            End If
            g.sendOK(Message)
            ' Clearing and reloading happen only when the procedure ran without an exception, so a
            ' failed save leaves the user's input in place.
            Call clearForm()
            Call initialData()
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Delete reuses checkData, so both names must be filled even though only the ID is sent.
        If Not checkData() Then Exit Sub
        ' The confirmation names the ID being deleted, and only a Yes answer continues.
        If g.sendYesNo("ต้องการลบข้อมูลประเภททรัพย์สินรหัส : " + tbxTypeID.Text + " หรือไม่?") = Windows.Forms.DialogResult.Yes Then
            Dim Message As String
            Dim exeComplete As Boolean = False
            Message = String.Empty
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Dim transaction As System.Data.SqlClient.SqlTransaction
                transaction = sqlconn.BeginTransaction()
                Try
                    Dim saveComm As System.Data.SqlClient.SqlCommand
                    saveComm = sqlconn.CreateCommand
                    ' The cancel procedure takes only the ID and the login user, plus the same
                    ' output result.
                    saveComm.CommandText = "[MD01_CANCEL]"
                    saveComm.CommandType = CommandType.StoredProcedure
                    saveComm.Transaction = transaction
                    saveComm.Parameters.AddWithValue("@P_TYPE_ID", tbxTypeID.Text.Trim)
                    saveComm.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    saveComm.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    saveComm.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                    saveComm.ExecuteNonQuery()
                    transaction.Commit()
                    Message = saveComm.Parameters("@O_RESULT").Value.ToString.Trim
                    exeComplete = True
                Catch ex As Exception
                    exeComplete = False
                    transaction.Rollback()
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.Open()
                Dim transaction As MySql.Data.MySqlClient.MySqlTransaction
                transaction = mysqlconn.BeginTransaction()
                Try
                    Dim saveComm As MySql.Data.MySqlClient.MySqlCommand
                    saveComm = mysqlconn.CreateCommand
                    saveComm.CommandText = "MD01_CANCEL"
                    saveComm.CommandType = CommandType.StoredProcedure
                    saveComm.Transaction = transaction
                    saveComm.Parameters.AddWithValue("?P_TYPE_ID", tbxTypeID.Text.Trim)
                    saveComm.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    saveComm.Parameters.Add("?O_RESULT", MySql.Data.MySqlClient.MySqlDbType.VarChar, 255)
                    saveComm.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                    saveComm.ExecuteNonQuery()
                    transaction.Commit()
                    exeComplete = True
                    Message = saveComm.Parameters("?O_RESULT").Value.ToString.Trim
                Catch ex As Exception
                    exeComplete = False
                    transaction.Rollback()
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try

            End If
            If exeComplete Then
                ' The setting is trimmed here before comparing. Codes map as follows: "0" is
                ' deleted, "-1" means the type was not found, "-2" means at least one asset still
                ' uses this type, and "-3" means at least one asset group still uses it. Other
                ' codes are shown unchanged.
                If My.Settings.selectedServer.Trim.ToUpper = "MYSQL" Then
                    Select Case Message
                        Case "0"
                            Message = "ลบข้อมูลประเภททรัพย์สินเรียบร้อย"
                        Case "-1"
                            Message = "ไม่พบข้อมูลประเภททรัพย์สินดังกล่าวในระบบ"
                        Case "-2"
                            Message = "ไม่สามารถลบข้อมูลประเภททรัพย์สินได้เนื่องจากยังมีทรัพย์สินอย่างน้อย 1 รายการที่ยังคงอยู่ในประเภททรัพย์สินนี้"
                        Case "-3"
                            Message = "ไม่สามารถลบข้อมูลประเภททรัพย์สินได้เนื่องจากยังมีกลุ่มทรัพย์สินอย่างน้อย 1 กลุ่มที่ยังคงอยู่ในประเภททรัพย์สินนี้"
                    End Select
                End If
                g.sendOK(Message)
                Call clearForm()
                Call initialData()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards whatever is in the boxes and reloads the grid from the database.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Call clearForm()
        Call initialData()
    End Sub

    ''' <summary>
    ''' Leaving an empty ID box does nothing. A matched ID focuses its row and loads it. An
    ''' unmatched ID clears the name boxes but keeps the typed ID, so a new type can be entered.
    ''' </summary>
    Private Sub tbxTypeID_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxTypeID.Leave
        If tbxTypeID.Text = "" Then
            Exit Sub
        Else
            Dim rowIndex As Integer
            rowIndex = g.findGridItem(GridView1, "TYPE_ID", tbxTypeID.Text)
            ' A result above -1 is treated as a grid row handle.
            If rowIndex > -1 Then
                ' Moving the focus here may also raise FocusedRowChanged; getTypeInfo is still
                ' called directly so the boxes are filled either way.
                GridView1.FocusedRowHandle = rowIndex
                Call getTypeInfo()
            Else
                Dim tmp As String
                tmp = tbxTypeID.Text
                Call clearForm()
                tbxTypeID.Text = tmp
            End If
        End If
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' This acts only when the grid has rows and exactly one row is selected. With no rows or a
        ' multi-row selection, the boxes keep their contents.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim rowIndex As Integer
            ' Takes the handle of the single selected row. A negative handle clears the boxes
            ' instead of loading a row.
            rowIndex = GridView1.GetSelectedRows(0)
            If rowIndex > -1 Then
                Call getTypeInfo()
            Else
                Call clearForm()
            End If
        End If
    End Sub

End Class
