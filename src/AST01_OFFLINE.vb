''' <summary>
''' Loads an offline asset-check list from an XML file into DataTable1, checks it against SQL Server
''' and saves the accepted rows. The user picks a file with the browse button and fills the table
''' with Load XML. Get Data then marks asset codes repeated inside the table, and for each row looks
''' up an existing check in CS_ASSET_CHECK and the item details in ASSET_ITEM. Save is enabled only
''' when no row came back DUP. Loading a file or clearing disables Save again, so Get Data must run
''' before each save, and Save sends only rows marked OK to AST01_PROC001 in one transaction.
''' </summary>
Public Class AST01_OFFLINE

	Dim d As New dbClass

	Private Sub ClearControl()
		TbxInputDate.Text = DateFunction.THDateNow()
		TbeBrowse.Text = ""
		btnSave.Enabled = False
		DataSet1.Clear()
	End Sub

	Private Function ValidateSave() As Boolean
		Return True
	End Function

	Protected Overridable Sub AST01_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		My.Forms.main.mnuAST01_OFFLINE.Enabled = True
	End Sub

	Private Sub AST01_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' A MySQL login's string would make SqlClient throw here; the SQL Server calls then show their message.
		If My.Settings.selectedServer = "SQL Server" Then SqlConn.ConnectionString = d.getSqlConnectionString
		ClearControl()
	End Sub

	Private Sub TbeBrowse_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TbeBrowse.ButtonClick
		' Only the first button on the editor opens the file dialog; any other button does
		' nothing.
		If e.Button Is TbeBrowse.Properties.Buttons(0) Then
			If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
				TbeBrowse.Text = OpenFileDialog1.FileName
			End If
		End If
	End Sub

	Private Sub BtnLoadXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoadXML.Click
		Try
			If TbeBrowse.Text = "" Then
				MsgBox("Please select XML File first.")
				Exit Sub
			End If

			' Freshly loaded rows have not been checked, so saving is blocked until Get Data runs
			' again.
			btnSave.Enabled = False
			' ReadXml adds to any rows already present, so the old rows are cleared first.
			DataTable1.Clear()
			DataTable1.ReadXml(TbeBrowse.Text)

		Catch ex As Exception
			MsgBox(ex.Message)
		End Try
	End Sub

	Private Sub BtnGetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetData.Click

		Dim ErrDuplicate As Boolean = False

		' Every pair of rows is compared once, with each row A against the rows after it, which is
		' why A stops at the second-last row. For codes X, Y, X, rows 0 and 2 are both marked DUT.
		For A As Integer = 0 To DataTable1.Rows.Count - 2
			Dim dr As DataRow = DataTable1.Rows(A)

			For B As Integer = A + 1 To DataTable1.Rows.Count - 1
				If dr.Item("ASSET_CODE").ToString = DataTable1.Rows(B).Item("ASSET_CODE").ToString Then
					dr.Item("CHECK_STATUS") = "DUT"
					DataTable1.Rows(B).Item("CHECK_STATUS") = "DUT"

					ErrDuplicate = True

				End If
			Next

		Next

		' A duplicate inside the file stops the check before any database query runs.
		If ErrDuplicate = True Then
			MsgBox("ใน Table นี้มีหมายเลข Asset Code ซ้ำ กรุณาลบหมายเลขที่ซ้ำ แล้วตรวจสอบใหม่อีกครั้ง")
			Exit Sub
		End If

		Dim bSave As Boolean
		bSave = True

		Dim dr1 As DataRow
		For Each dr1 In DataTable1.Rows

			' The status is reset first, so a row whose lookup fails keeps a null status and is
			' later skipped by Save, which takes only OK rows.
			dr1.Item("CHECK_STATUS") = DBNull.Value

			Try
				' The connection is opened and closed twice for each row; Finally closes it even
				' after an error, so the next Open can succeed.
				SqlConn.Open()
				Dim oCmd As SqlClient.SqlCommand = SqlConn.CreateCommand

				oCmd.CommandText = " SELECT CASE WHEN EXISTS(SELECT ASSET_CODE FROM CS_ASSET_CHECK WHERE ASSET_CODE = @ASSET_CODE) THEN 'DUP' ELSE 'OK' END CHECK_DUP "

				oCmd.Parameters.AddWithValue("@ASSET_CODE", dr1.Item("ASSET_CODE"))

				Dim oRd As SqlClient.SqlDataReader
				oRd = oCmd.ExecuteReader()

				If oRd.Read Then
					dr1.Item("CHECK_STATUS") = oRd.Item("CHECK_DUP")

					' One DUP row blocks saving for the whole table, though each row still gets
					' its own status.
					If oRd.Item("CHECK_DUP").ToString = "DUP" Then
						bSave = False
					End If
				End If

			Catch ex As Exception
				MsgBox(ex.Message)
			Finally
				SqlConn.Close()
			End Try

			Try
				SqlConn.Open()
				Dim oCmd As SqlClient.SqlCommand = SqlConn.CreateCommand

				' Dates come back as text in style 103. The location status compares
				' ASSET_LOCATION with the row's LOCATION_ID, and BUY_PRICE is returned as PRICE.
				' When no item matches, the row keeps its loaded values.
				oCmd.CommandText = " SELECT MODEL_THA ASSET_GROUP_DESC, BUY_PRICE, QTY, BUY_PRICE PRICE, convert(varchar(10),BUY_DATE,103) BUY_DATE " & vbCrLf & _
				" " & vbTab & ", LIFE, convert(varchar(10),EXPIRE_DATE,103) EXPIRE_DATE " & vbCrLf & _
				" " & vbTab & ", CASE WHEN ASSET_LOCATION = @CHECK_LOCATION THEN 'Found' ELSE 'Found in Wrong Department' END CHECK_LOCATION_STATUS  " & vbCrLf & _
				" FROM ASSET_ITEM " & vbCrLf & _
				" WHERE ASSET_CODE = @ASSET_CODE "

				oCmd.Parameters.AddWithValue("@ASSET_CODE", dr1.Item("ASSET_CODE"))
				oCmd.Parameters.AddWithValue("@CHECK_LOCATION", dr1.Item("LOCATION_ID"))

				Dim oRd As SqlClient.SqlDataReader
				oRd = oCmd.ExecuteReader()

				If oRd.Read Then
					dr1.Item("ASSET_GROUP_DESC") = oRd.Item("ASSET_GROUP_DESC")
					dr1.Item("QTY") = oRd.Item("QTY")
					dr1.Item("PRICE") = oRd.Item("PRICE")
					dr1.Item("BUY_DATE") = oRd.Item("BUY_DATE")
					dr1.Item("LIFE") = oRd.Item("LIFE")
					dr1.Item("EXPIRE_DATE") = oRd.Item("EXPIRE_DATE")
					dr1.Item("STATUS") = oRd.Item("CHECK_LOCATION_STATUS")
				End If

			Catch ex As Exception
				MsgBox(ex.Message)
			Finally
				SqlConn.Close()
			End Try

		Next

		If bSave Then
			btnSave.Enabled = True
		Else
			MsgBox("มีบาง Asset ที่กรอก Check Asset แล้ว กรุณาลบหมายเลขที่ซ้ำ แล้วตรวจสอบใหม่อีกครั้ง")
		End If

	End Sub

	Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
		ClearControl()
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

		If ValidateSave() Then

			Try
				SqlConn.Open()

				' All inserts share one transaction. An exception skips Commit, and closing the
				' connection then rolls back the open transaction.
				Dim oTran As SqlClient.SqlTransaction = SqlConn.BeginTransaction
				Dim oCmd As SqlClient.SqlCommand = SqlConn.CreateCommand

				oCmd.Transaction = oTran
				oCmd.Connection = SqlConn
				oCmd.CommandType = CommandType.StoredProcedure
				oCmd.CommandText = "[AST01_PROC001]"

				oCmd.Parameters.AddWithValue("@p_INPUT_DATE", DateFunction.ThDate2DBDate(TbxInputDate.Text))
				oCmd.Parameters.AddWithValue("@p_USER_ID", My.Settings.sqlUser)

				' These parameters are created once and only their values change for each row.
				oCmd.Parameters.Add("@p_ASSET_CODE", SqlDbType.VarChar, 255)
				oCmd.Parameters.Add("@p_DEPARTMENT_ID", SqlDbType.VarChar, 255)
				oCmd.Parameters.Add("@p_STATUS", SqlDbType.VarChar, 255)
				oCmd.Parameters.Add("@p_CHECKER", SqlDbType.VarChar, 255)

				Dim ArrDelRow As New ArrayList

				For Each dr As DataRow In DataTable1.Rows

					' Rows marked DUP or left null are skipped and stay in the table.
					If dr.Item("CHECK_STATUS").ToString = "OK" Then

						oCmd.Parameters("@p_ASSET_CODE").Value = dr.Item("ASSET_CODE")
						oCmd.Parameters("@p_DEPARTMENT_ID").Value = dr.Item("LOCATION_ID")
						oCmd.Parameters("@p_STATUS").Value = dr.Item("STATUS")
						oCmd.Parameters("@p_CHECKER").Value = dr.Item("CHECKER")

						oCmd.ExecuteNonQuery()

						' Rows are collected here and deleted only after the loop, because
						' deleting during For Each would change the collection being enumerated.
						ArrDelRow.Add(dr)

					End If
				Next

				oTran.Commit()

				For Each deldr As DataRow In ArrDelRow
					deldr.Delete()
				Next

				' AcceptChanges makes the deletions final, so the saved rows leave the table.
				DataTable1.AcceptChanges()

				MsgBox("บันทึกข้อมูลเรียบร้อยแล้ว")

			Catch ex As Exception
				MsgBox(ex.Message)
			Finally
				SqlConn.Close()
			End Try

		End If

	End Sub

End Class
