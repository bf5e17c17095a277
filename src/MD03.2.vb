' Maintains asset location records (an ID plus Thai and English names) in the ASSET_LOCATION table
' on either SQL Server or MySQL, chosen by My.Settings.selectedServer. On load the form gets its
' connection string, fills the grid and empties the text boxes. Picking a grid row, or leaving the
' ID box with a known ID, copies that row into the boxes. Save and Delete run the MD03_SAVE and
' MD03_CANCEL stored procedures in a transaction and read an O_RESULT output; after success the
' boxes are cleared and the grid is reloaded. Each database step opens the shared connection field
' and closes it again before returning.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Public Class MD03

    ''' <summary>
    ''' Both connection objects live as long as the form. Each event opens one of them and closes it
    ''' before it ends. Which one is used depends on whether My.Settings.selectedServer equals "SQL
    ''' Server" exactly.
    ''' </summary>
    Private sqlconn As New SqlConnection
    Private mysqlconn As New MySqlConnection
    Private g As New generalClass
    Private d As New dbClass
    ''' <summary>
    ''' The column names must match those read in getLocInfo and the "LOCATION_ID" key searched in
    ''' tbxLocID_Leave. ORDER BY keeps the grid sorted by ID after every reload.
    ''' </summary>
    Private locSQL As String = "SELECT LOCATION_ID, LOCATION_NAME_THA, LOCATION_NAME_ENG FROM ASSET_LOCATION ORDER BY LOCATION_ID ASC"

    ' Set initial Data to Grid
    Private Sub initialData()
        ' The comparison is exact and case-sensitive, so any other value, including an empty
        ' setting, takes the MySQL branch. The connection needs the ConnectionString that
        ' MD03_Load sets before this first runs.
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

    ''' <summary>
    ''' Only the three text boxes are reset; the grid's rows and focused row are left untouched.
    ''' </summary>
    Private Sub clearForm()

        tbxLocID.Text = ""
        tbxLocNameTHA.Text = ""
        tbxLocNameENG.Text = ""

    End Sub
    Private Sub getLocInfo()

        ' Values come from the grid's focused row, not the selected one, so callers rely on a row
        ' being focused when this runs.
        tbxLocID.Text = GridView1.GetFocusedRowCellValue("LOCATION_ID").ToString
        tbxLocNameTHA.Text = GridView1.GetFocusedRowCellValue("LOCATION_NAME_THA").ToString
        tbxLocNameENG.Text = GridView1.GetFocusedRowCellValue("LOCATION_NAME_ENG").ToString

    End Sub

    ' Check incorrect Data
    Private Function checkData() As Boolean

        ' Fields are tested in the order ID, Thai name, English name, and only the first empty one
        ' is reported and focused. The test compares the untrimmed text with "", so a box holding
        ' only spaces passes here; trimming happens only when Save and Delete build their
        ' parameters.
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

    ' When closed this form
    Private Sub MD03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Because this handles FormClosed, it runs however the form is closed, including from the
        ' window's close box.
        main.mnuLocMng.Enabled = True
        g.enableAllMenu()

    End Sub

    ' When loaded this form
    Private Sub MD03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The connection string must be in place before initialData opens the connection, which is
        ' why it is assigned first. Both branches take it from d.getSqlConnectionString.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString()
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString()
        End If

        ' set Icon
        Me.Icon = main.Icon

        ' Initial Data in Grid
        initialData()

        ' clear all
        clearForm()

    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' The handler acts only when the grid has rows and exactly one row is selected; otherwise
        ' the boxes keep their previous contents. With And, both conditions are always evaluated.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim selectedRow As Integer = GridView1.GetSelectedRows()(0)
            ' GetSelectedRows returns row handles; a negative handle clears the boxes instead of
            ' copying a row.
            If selectedRow > -1 Then

                getLocInfo()

            Else

                clearForm()

            End If
        End If

    End Sub
    ' เมื่อพิมพ์รหัสสถานที่
    Private Sub tbxLocID_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxLocID.Leave
        ' Runs when focus leaves the ID box. An empty box does nothing. A known ID loads its row;
        ' an unknown ID keeps the typed value and blanks both names so they can be entered for a
        ' new location.
        Dim index As Integer
        Dim id As String
        ' ตรวจสอบความถูกต้องของ Data
        If tbxLocID.Text = "" Then
            Exit Sub
        End If
        ' หา Index ของ Data ใน grid
        index = g.findGridItem(GridView1, "LOCATION_ID", tbxLocID.Text)
        ' The index is used as a grid row handle, and any value below 0 counts as not found.
        If index > -1 Then
            getLocInfo()
            ' Setting FocusedRowHandle raises FocusedRowChanged when the focus actually moves,
            ' which can call getLocInfo again for the new row.
            GridView1.FocusedRowHandle = index
        Else
            ' clearForm also empties tbxLocID, so the typed ID is saved first and written back
            ' afterwards.
            id = tbxLocID.Text
            clearForm()
            tbxLocID.Text = id
        End If
    End Sub

    ''' <summary>
    ''' Save sends the trimmed ID, both names and My.Settings.loginUser to MD03_SAVE. After success
    ''' the O_RESULT text is passed to g.sendOK; under MYSQL the codes "0" and "1" are first
    ''' replaced by insert and update messages.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sqlTrans As SqlTransaction
        Dim sqlCmd As SqlCommand
        Dim mysqlTrans As MySqlTransaction
        Dim mysqlCmd As MySqlCommand
        Dim sqlResult As Boolean = False

        Dim result As String = String.Empty

        ' Checking data
        If Not checkData() Then Exit Sub

        ' sqlResult becomes True only when the procedure runs and the commit succeeds. An
        ' exception rolls back, passes its message to g.sendError and skips the clear-and-reload
        ' step, so the user's entries stay on the form.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open() '----> Open Connection SQL Server

            ' สร้าง sqlTrans Object เพื่อเตรียมความพร้อมในการลง Database
            sqlTrans = sqlconn.BeginTransaction

            Try
                ' Command object
                sqlCmd = sqlconn.CreateCommand
                ' Square brackets quote the procedure name for SQL Server; the MySQL branch passes
                ' the bare name.
                sqlCmd.CommandText = "[MD03_SAVE]"
                sqlCmd.CommandType = CommandType.StoredProcedure
                sqlCmd.Transaction = sqlTrans

                '-------------------------------------------  ระบุพารามิเตอร์ที่ต้องการส่งไปยัง SP 
                ' 1.1 รหัสสถานที่ (Location ID)
                sqlCmd.Parameters.AddWithValue("@P_LOCATION_ID", tbxLocID.Text.Trim)
                ' 1.2 คำอธิบายสถานที่ภาษาไทย (Location Name (THA))
                sqlCmd.Parameters.AddWithValue("@P_LOCATION_NAME_THA", tbxLocNameTHA.Text.Trim)
                ' 1.3 คำอธิบายสถานที่ภาษาอังกฤษ (Location Name (ENG))
                sqlCmd.Parameters.AddWithValue("@P_LOCATION_NAME_ENG", tbxLocNameENG.Text.Trim)
                ' 2.รหัสผู้ใช้งาน (User ID)
                sqlCmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                ' 3. แสดงค่าผลลัพท์จาก Store Procedure
                sqlCmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                ' A VarChar output parameter needs a size, here 255, so the provider can hold the
                ' returned value.
                sqlCmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                sqlCmd.ExecuteNonQuery()

                ' Commit database
                sqlTrans.Commit()

                ' Result
                result = sqlCmd.Parameters("@O_RESULT").Value.ToString.Trim

                ' Set Result
                sqlResult = True

            Catch ex As Exception
                ' Set Result
                sqlResult = False
                ' The rollback runs before the error is reported, and Finally closes the
                ' connection whether the Try succeeded or not.
                sqlTrans.Rollback()
                g.sendError(ex.Message)
            Finally
                ' Close Connection
                sqlconn.Close()
            End Try

        Else

            ' This follows the same sequence as the SQL Server branch, except that parameter names
            ' carry a ? prefix and O_RESULT is read before Commit rather than after.
            mysqlconn.Open()
            mysqlTrans = mysqlconn.BeginTransaction

            Try
                ' Command object
                mysqlCmd = mysqlconn.CreateCommand
                mysqlCmd.CommandText = "MD03_SAVE"
                mysqlCmd.CommandType = CommandType.StoredProcedure
                mysqlCmd.Transaction = mysqlTrans

                '-------------------------------------------  ระบุพารามิเตอร์ที่ต้องการส่งไปยัง SP 
                ' 1.1 รหัสสถานที่ (Location ID)
                mysqlCmd.Parameters.AddWithValue("?P_LOCATION_ID", tbxLocID.Text.Trim)
                ' 1.2 คำอธิบายสถานที่ภาษาไทย (Location Name (THA))
                mysqlCmd.Parameters.AddWithValue("?P_LOCATION_NAME_THA", tbxLocNameTHA.Text.Trim)
                ' 1.3 คำอธิบายสถานที่ภาษาอังกฤษ (Location Name (ENG))
                mysqlCmd.Parameters.AddWithValue("?P_LOCATION_NAME_ENG", tbxLocNameENG.Text.Trim)
                ' 2.รหัสผู้ใช้งาน (User ID)
                mysqlCmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                ' 3. แสดงค่าผลลัพท์จาก Store Procedure
                mysqlCmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                mysqlCmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                ' Execute Store Procedure
                mysqlCmd.ExecuteNonQuery()
                ' Result
                result = mysqlCmd.Parameters("?O_RESULT").Value.ToString.Trim

                ' Commit database
                mysqlTrans.Commit()

                ' Set Result
                sqlResult = True
            Catch ex As Exception
                ' Set Result
                sqlResult = False
                mysqlTrans.Rollback()
                g.sendError(ex.Message)
            Finally
                ' Close Connection
                mysqlconn.Close()
            End Try

        End If

        ' แสดงผลลัพธ์
        If sqlResult Then
            ' Branch selection tests for "SQL Server" exactly, but this test uppercases the
            ' setting, so "mysql" or "MySQL" is also translated. For example, a MySQL result of
            ' "1" becomes the update message. Any other code, and every SQL Server result, is
            ' passed on unchanged.
            If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                Select Case result
                    Case "0" ' insert
                        result = "เพิ่มข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                    Case "1" ' update
                        result = "แก้ไขข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                End Select
            End If

            ' Display Message
            g.sendOK(result)

            ' Clear all data on form
            clearForm()

            ' Initial Data in Grid
            initialData()

        End If

    End Sub

    ' Click on Delete button
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        ' Checking data
        If Not checkData() Then Exit Sub

        ' ยืนยันการลบ Data
        If g.sendYesNo("ต้องการลบข้อมูลสถานที่เก็บทรัพย์สินรหัส : " & tbxLocID.Text & " หรือไม่?") = Windows.Forms.DialogResult.Yes Then
            ' This block runs only after Yes in the confirmation. checkData was already applied as
            ' in Save, so both name boxes must be filled even though MD03_CANCEL receives only the
            ' ID and the user.
            Dim sqlTrans As SqlTransaction
            Dim sqlCmd As SqlCommand
            Dim mysqlTrans As MySqlTransaction
            Dim mysqlCmd As MySqlCommand
            Dim sqlResult As Boolean = False
            Dim result As String = String.Empty

            If My.Settings.selectedServer = "SQL Server" Then
                ' Open Connection -------> SQL Server
                sqlconn.Open()

                ' สร้าง sqlTrans Object เพื่อเตรียมความพร้อมในการลง Database
                sqlTrans = sqlconn.BeginTransaction

                Try
                    ' Command object
                    sqlCmd = sqlconn.CreateCommand
                    ' The transaction handling mirrors Save. Here, though, both an exception and a
                    ' non-"0" result end in g.sendError, and neither refreshes the form.
                    sqlCmd.CommandText = "[MD03_CANCEL]"
                    sqlCmd.CommandType = CommandType.StoredProcedure
                    sqlCmd.Transaction = sqlTrans

                    '-------------------------------------------  ระบุพารามิเตอร์ที่ต้องการส่งไปยัง SP 
                    ' 1.1 รหัสสถานที่ (Location ID)
                    sqlCmd.Parameters.AddWithValue("@P_LOCATION_ID", tbxLocID.Text.Trim)
                    ' 2.รหัสผู้ใช้งาน (User ID)
                    sqlCmd.Parameters.AddWithValue("@P_USER_ID", My.Settings.loginUser)
                    ' 3. แสดงค่าผลลัพท์จาก Store Procedure
                    sqlCmd.Parameters.Add("@O_RESULT", SqlDbType.VarChar, 255)
                    sqlCmd.Parameters("@O_RESULT").Direction = ParameterDirection.Output
                    ' Execute Store Procedure
                    sqlCmd.ExecuteNonQuery()
                    ' Commit database
                    sqlTrans.Commit()

                    ' Result
                    result = sqlCmd.Parameters("@O_RESULT").Value.ToString.Trim
                    sqlResult = True


                Catch ex As Exception
                    ' Set Result
                    sqlResult = False
                    sqlTrans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    ' Close connection
                    sqlconn.Close()
                End Try

            Else


                ' Open Connection ------> MySql
                mysqlconn.Open()

                ' สร้าง sqlTrans Object เพื่อเตรียมความพร้อมในการลง Database
                mysqlTrans = mysqlconn.BeginTransaction
                Try
                    ' Command object
                    mysqlCmd = mysqlconn.CreateCommand
                    mysqlCmd.CommandText = "MD03_CANCEL"
                    mysqlCmd.CommandType = CommandType.StoredProcedure
                    mysqlCmd.Transaction = mysqlTrans

                    '-------------------------------------------  ระบุพารามิเตอร์ที่ต้องการส่งไปยัง SP 
                    ' 1.1 รหัสสถานที่ (Location ID)
                    mysqlCmd.Parameters.AddWithValue("?P_LOCATION_ID", tbxLocID.Text.Trim)
                    ' 2.รหัสผู้ใช้งาน (User ID)
                    mysqlCmd.Parameters.AddWithValue("?P_USER_ID", My.Settings.loginUser)
                    ' 3. แสดงค่าผลลัพท์จาก Store Procedure
                    mysqlCmd.Parameters.Add("?O_RESULT", MySqlDbType.VarChar, 255)
                    mysqlCmd.Parameters("?O_RESULT").Direction = ParameterDirection.Output
                    ' Execute Store Procedure
                    mysqlCmd.ExecuteNonQuery()

                    ' Result
                    result = mysqlCmd.Parameters("?O_RESULT").Value.ToString.Trim

                    ' commit database
                    mysqlTrans.Commit()
                    sqlResult = True

                Catch ex As Exception
                    ' Set Result
                    sqlResult = False
                    mysqlTrans.Rollback()
                    g.sendError(ex.Message)
                Finally
                    ' Close connection -------> MySql
                    mysqlconn.Close()
                End Try
            End If

            ' Checking Result
            If sqlResult AndAlso result = "0" Then
                ' Only "0" counts as deleted. Any other code, for example "-1" or "-2", is passed
                ' to sendError, translated first when the setting reads MYSQL.
                sqlResult = True
            ElseIf sqlResult Then
                ' For example, under MYSQL "-2" is replaced by the message saying assets are still
                ' stored at the location before being passed to g.sendError.
                If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                    Select Case result
                        Case "-1"
                            result = "ไม่พบข้อมูลสถานที่เก็บทรัพย์สินนี้ในระบบ"
                        Case "-2"
                            result = "ไม่สามารถลบข้อมูลสถานที่เก็บทรัพย์สินได้เนื่องจากมีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในสถานที่เก็บทรัพย์สินนั้น"
                    End Select
                End If
                g.sendError(result)
                ' Resetting the flag skips the clear-and-reload block, so the user's entries and
                ' the grid stay as they were.
                sqlResult = False
            End If

            ' แสดงผลลัพธ์
            If sqlResult Then

                ' Execution reaches here only when result is "0". Under MYSQL it becomes the
                ' deletion message; otherwise the text "0" itself goes to g.sendOK.
                If My.Settings.selectedServer.ToUpper = "MYSQL" Then
                    Select Case result
                        Case "0"
                            result = "ลบข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย"
                        Case "-1"
                            result = "ไม่พบข้อมูลสถานที่เก็บทรัพย์สินนี้ในระบบ"
                        Case "-2"
                            result = "ไม่สามารถลบข้อมูลสถานที่เก็บทรัพย์สินได้เนื่องจากมีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในสถานที่เก็บทรัพย์สินนั้น"

                    End Select
                End If

                ' Display Message
                g.sendOK(result)

                ' Clear all data on form
                clearForm()

                ' Initial Data in Grid
                initialData()

            End If
        End If

    End Sub

    ' Click on Clear button
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' Clearing also drops any typed ID. The grid is then refilled from the database so it
        ' shows the table's current rows.
        clearForm()
        initialData()

    End Sub
End Class
