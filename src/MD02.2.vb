' Maintains asset group records against either SQL Server or MySQL, chosen by
' My.Settings.selectedServer. On load the form sets the matching connection string, fills the type
' lookup from ASSET_TYPE and blanks the entry boxes. Filtering by type loads ASSET_GROUP rows into
' groupTable, and picking a row or typing a known ID copies that group into the text boxes. Save
' and delete send the boxes to the MD02_SAVE and MD02_CANCEL stored procedures inside a
' transaction and read their output code. Each database step opens and closes the shared
' connection itself, and a successful change reloads the types, restores the chosen type and
' refetches its groups.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Public Class MD02

    ''' <summary>
    ''' Both connections exist for the form's whole life, but only the one matching selectedServer
    ''' ever gets a connection string or is opened.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    Dim mysqlconn As New MySqlConnection
    Dim g As New generalClass
    Dim d As New dbClass

    ''' <summary>
    ''' Shared by both back ends, so the type list comes out in the same TYPE_ID order on either
    ''' server.
    ''' </summary>
    Dim typeSQL As String = "SELECT TYPE_ID, TYPE_NAME_ENG FROM ASSET_TYPE ORDER BY TYPE_ID ASC"

    ''' <summary>
    ''' Closing the form hands control back to the main menu by re-enabling the group management
    ''' entry and calling g.enableAllMenu.
    ''' </summary>
    Private Sub MD02_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuGroupMng.Enabled = True
        g.enableAllMenu()
    End Sub

    ''' <summary>
    ''' The connection string has to be set here, before initialData, because initialData opens the
    ''' connection straight away and opening one with no connection string throws.
    ''' </summary>
    Private Sub MD02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the exact text "SQL Server" selects SQL Server; any other value, including an empty
        ' one, falls through to MySQL.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If

        Me.Icon = main.Icon

        initialData()
        clearForm()
    End Sub

    ''' <summary>
    ''' Opens the connection only for the load and closes it in Finally, so an exception still
    ''' leaves the connection closed for the next Open.
    ''' </summary>
    Private Sub initialData()

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Try
                ' Empties the group list as well, so after Clear or a save the grid stays empty
                ' until groups are fetched again.
                groupTable.Clear()
                g.fillDataTableForSQL(sqlconn, typeSQL, typeTable)
                ' TYPE_ID is passed as both the value field and the field shown as text, which is
                ' why the rest of the form can treat lkupType.Text as the type ID.
                g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Try
                groupTable.Clear()
                g.fillDataTableForMySQL(mysqlconn, typeSQL, typeTable)
                g.fillLookupFromDT(typeTable, lkupType, "", "", "TYPE_ID", "TYPE_NAME_ENG", "TYPE_ID", "TYPE_ID")
            Finally
                mysqlconn.Close()
            End Try
        End If

    End Sub

    Private Sub clearForm()
        tbxGroupID.Text = ""
        tbxGroupNameTHA.Text = ""
        tbxGroupNameENG.Text = ""
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        getGroupData()
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the three boxes by column name.
    ''' </summary>
    Private Sub getGroupInfo()
        tbxGroupID.Text = GridView1.GetFocusedRowCellValue("GROUP_ID").ToString
        tbxGroupNameTHA.Text = GridView1.GetFocusedRowCellValue("GROUP_NAME_THA").ToString
        tbxGroupNameENG.Text = GridView1.GetFocusedRowCellValue("GROUP_NAME_ENG").ToString
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' Fills the boxes only when the grid has rows and exactly one is selected; with several
        ' selected the boxes are left as they are.
        If (GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1) Then
            Dim SelectedRows As Int32() = GridView1.GetSelectedRows()
            Dim SelectedRow As Int32 = SelectedRows(0)
            If SelectedRow > -1 Then
                getGroupInfo()
            Else
                clearForm()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving an empty ID box does nothing, so the user can tab past it without clearing anything.
    ''' </summary>
    Private Sub tbxGroupID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxGroupID.Leave
        If tbxGroupID.Text = "" Then
            Return
        End If

        ' A position of -1 means the typed ID is not among the rows now in the grid.
        Dim thisPosition As Int32 = g.findGridItem(GridView1, "GROUP_ID", tbxGroupID.Text)
        If thisPosition > -1 Then
            getGroupInfo()
            GridView1.FocusedRowHandle = thisPosition
        Else
            ' For an unknown ID the typed value is kept and only the name boxes are blanked. For
            ' example, typing "G99" when no such row is loaded leaves "G99" with empty names,
            ' ready for entry.
            Dim tid As String = tbxGroupID.Text
            clearForm()
            tbxGroupID.Text = tid
        End If
    End Sub

    ''' <summary>
    ''' Checks the type, then ID, Thai name and English name; the first empty one gets an error and
    ''' the focus, and the method stops there with False.
    ''' </summary>
    Private Function checkData() As Boolean
        If lkupType.Text = "" Or lkupType.EditValue = "" Or lkupType.Text.Length = 0 Then
            g.sendError("กรุณาเลือกประเภทของทรัพย์สิน")
            lkupType.Focus()
            Return False
        End If

        If tbxGroupID.Text = "" Then
            g.sendError("กรุณากรอกรหัสกลุ่มทรัพย์สิน")
            tbxGroupID.Focus()
            Return False
        End If

        If tbxGroupNameTHA.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายกลุ่มทรัพย์สินภาษาไทย")
            tbxGroupNameTHA.Focus()
            Return False
        End If

        If tbxGroupNameENG.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายกลุ่มทรัพย์สินภาษาอังกฤษ")
            tbxGroupNameENG.Focus()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Both branches commit only after ExecuteNonQuery succeeds; any exception rolls back, shows
    ''' its message and leaves result False, so the form is not refreshed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If checkData() = False Then
            Return
        End If

        Dim message As String
        Dim result As Boolean = False
        message = String.Empty

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            Dim trans As SqlTransaction
            trans = sqlconn.BeginTransaction
            Try

                Dim cmd As SqlCommand = sqlconn.CreateCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "[MD02_SAVE]"
                cmd.Transaction = trans

                cmd.Parameters.AddWithValue("@P_GROUP_ID", tbxGroupID.Text.Trim)
                ' The type ID sent is the lookup's text, which holds TYPE_ID because of how
                ' initialData fills the lookup.
                cmd.Parameters.AddWithValue("@P_TYPE_ID", lkupType.Text.Trim)
                cmd.Parameters.AddWithValue("@P_GROUP_NAME_THA", tbxGroupNameTHA.Text.Trim)
                cmd.Parameters.AddWithValue("@P_GROUP_NAME_ENG", tbxGroupNameENG.Text.Trim)
                cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()
                trans.Commit()

                message = cmd.Parameters("@O_RESULT").Value.ToString.Trim
                result = True

            Catch ex As Exception
                result = False
                trans.Rollback()

                g.sendError(ex.Message)
            Finally
                sqlconn.Close()
            End Try
        Else
            mysqlconn.Open()
            Dim trans As MySqlTransaction
            trans = mysqlconn.BeginTransaction
            Try

                Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "MD02_SAVE"
                cmd.Transaction = trans

                cmd.Parameters.AddWithValue("?P_GROUP_ID", tbxGroupID.Text.Trim)
                cmd.Parameters.AddWithValue("?P_TYPE_ID", lkupType.Text.Trim)
                cmd.Parameters.AddWithValue("?P_GROUP_NAME_THA", tbxGroupNameTHA.Text.Trim)
                cmd.Parameters.AddWithValue("?P_GROUP_NAME_ENG", tbxGroupNameENG.Text.Trim)
                cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                ' The output parameter is limited to 255 characters of VarChar, which bounds the
                ' code or text the procedure can return.
                cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                cmd.ExecuteNonQuery()

                message = cmd.Parameters("?O_RESULT").Value.ToString.Trim
                trans.Commit()
                result = True

            Catch ex As Exception
                result = False
                trans.Rollback()

                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' On SQL Server the procedure's output is shown as it is.
        If result Then

            ' Saved before initialData refills the lookup, then put back so getGroupData fetches
            ' the groups of the same type.
            Dim selectedID As String = lkupType.Text

            ' Uses a case-insensitive "MYSQL" check, unlike the exact "SQL Server" check above. A
            ' setting of "mysql" is translated, while some other non-SQL Server value is sent to
            ' MySQL but its numeric code is shown untranslated. Codes "0" and "1" become the add
            ' and edit messages.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case message
                    Case "0"
                        message = "เพิ่มข้อมูลกลุ่มทรัพย์สินเรียบร้อย"
                    Case "1"
                        message = "แก้ไขข้อมูลกลุ่มทรัพย์สินเรียบร้อย"
                End Select
            Else
                message = message
            End If

            g.sendOK(message)

            clearForm()
            initialData()

            lkupType.EditValue = selectedID
            getGroupData()
        End If

    End Sub

    ''' <summary>
    ''' Runs the same checks as save, so both names must be filled in even though the delete
    ''' procedure only receives the group ID, type ID and user.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If checkData() = False Then
            Return
        End If

        ' Nothing touches the database unless the user answers Yes to the confirmation.
        If g.sendYesNo("ต้องการลบข้อมูลกลุ่มทรัพย์สินรหัส : " + tbxGroupID.Text + " หรือไม่?") = Windows.Forms.DialogResult.Yes Then

            Dim message As String
            Dim result As Boolean = False
            message = String.Empty

            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Dim trans As SqlTransaction
                trans = sqlconn.BeginTransaction
                Try

                    Dim cmd As SqlCommand = sqlconn.CreateCommand
                    cmd.CommandText = "[MD02_CANCEL]"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = trans
                    cmd.Parameters.AddWithValue("@P_GROUP_ID", tbxGroupID.Text.Trim)
                    cmd.Parameters.AddWithValue("@P_TYPE_ID", lkupType.Text.Trim)
                    cmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    cmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    cmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                    cmd.ExecuteNonQuery()
                    trans.Commit()

                    message = cmd.Parameters("@O_RESULT").Value.ToString.Trim
                    result = True

                Catch ex As Exception
                    result = False
                    trans.Rollback()

                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.Open()
                Dim trans As MySqlTransaction
                trans = mysqlconn.BeginTransaction
                Try

                    Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                    cmd.CommandText = "MD02_CANCEL"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = trans

                    cmd.Parameters.AddWithValue("?P_GROUP_ID", tbxGroupID.Text.Trim)
                    cmd.Parameters.AddWithValue("?P_TYPE_ID", lkupType.Text.Trim)
                    cmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    cmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                    cmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                    cmd.ExecuteNonQuery()

                    message = cmd.Parameters("?O_RESULT").Value.ToString.Trim
                    trans.Commit()
                    result = True

                Catch ex As Exception
                    result = False
                    trans.Rollback()

                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
            End If

            ' For delete, only the code "0" counts as success. Any other returned value is shown
            ' as an error, with known MySQL codes shown as Thai text.
            Dim code As String = message

            If result And My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case message
                    Case "0"
                        message = "ลบข้อมูลกลุ่มทรัพย์สินเรียบร้อย"
                    Case "-1"
                        message = "ไม่พบข้อมูลกลุ่มทรัพย์สินนี้ในระบบ"
                    Case "-2"
                        message = "ไม่สามารถลบข้อมูลกลุ่มทรัพย์สินได้เนื่องจากมีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในกลุ่มทรัพย์สินดังกล่าว"
                End Select
            End If

            ' Applies on SQL Server too: any returned value other than "0" is shown as an error as
            ' it is.
            If result And code <> "0" Then
                g.sendError(message)
                result = False
            End If

            If result Then

                ' Kept for the same reason as in save, so the refreshed list shows the type the
                ' user was working in.
                Dim selectedID As String = lkupType.Text

                g.sendOK(message)
                clearForm()
                initialData()

                lkupType.EditValue = selectedID
                getGroupData()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Also empties the group list through initialData, without fetching groups again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        clearForm()
        initialData()
    End Sub

    ''' <summary>
    ''' Fetches groups into groupTable for the type in the lookup, or every group when the lookup
    ''' text is "All".
    ''' </summary>
    Private Sub getGroupData()

        ' The three tests are joined with Or, so the fetch runs if any one of them holds.
        If lkupType.Text <> "" Or lkupType.EditValue <> Nothing Or lkupType.EditValue <> "" Then

            Dim sql As String = String.Empty

            If lkupType.Text = "All" Then
                sql = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_THA, GROUP_NAME_ENG" & _
                            " FROM ASSET_GROUP" & _
                            " ORDER BY GROUP_ID ASC"
            Else
                ' The type ID is placed in the SQL text with each single quote doubled. For
                ' example, A'B becomes 'A''B', which stays one string literal.
                sql = "SELECT GROUP_ID, TYPE_ID, GROUP_NAME_THA, GROUP_NAME_ENG" & _
                            " FROM ASSET_GROUP" & _
                            " WHERE TYPE_ID = '" + lkupType.Text.Replace("'", "''") + "'" & _
                            " ORDER BY GROUP_ID ASC"
            End If

            ' The connection is opened just for this fetch and closed in Finally, as in
            ' initialData.
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.Open()
                Try
                    g.fillDataTableForSQL(sqlconn, sql, groupTable)
                Finally
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.Open()
                Try
                    g.fillDataTableForMySQL(mysqlconn, sql, groupTable)
                Finally
                    mysqlconn.Close()
                End Try
            End If

        End If

    End Sub


End Class
