' Handles part of the asset form. It shows the focused asset's picture in a larger dialog and
' reloads the asset grid, filtered by type, group and location. It also cancels an asset inside a
' database transaction, checks status and install dates when those fields lose focus, and clears
' the form. The last part enables, disables and shows controls based on the focused grid row and
' the chosen status. Every database call picks sqlconn or mysqlconn from
' My.Settings.selectedServer, and a successful cancel reloads the grid before the entry fields are
' cleared.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

#Region "Variable declration"

#End Region

#Region "Zoom image"
    ''' <summary>
    ''' Shows the picture in a modal fullImage dialog sized to the image, switching to a fixed size
    ''' with scrolling on each axis where the image is larger than the screen's working area.
    ''' </summary>
    Private Sub btnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoom.Click
        If imgSample.Image Is Nothing Then
            Exit Sub
        Else
            Dim f As New fullImage
            Dim Img As Image
            Dim ms As MemoryStream = Nothing

            If Not imagePath = "" Then  'กรณีที่ผู้ใช้งานเลือกใข้รูปนี้และยังไม่ได้บันทึกรายการ
                Img = New Bitmap(imageOpenDialog.FileName)
            Else    'กรณีที่เป็นรูปที่เคยบันทึกเก็บไว้แล้ว
                Dim k As Integer = assetGridView.GetSelectedRows(0)
                ' The bytes are read from the IMAGE cell of the focused row.
                Dim b As Byte() = assetGridView.GetFocusedRowCellValue("IMAGE")
                ' The stream stays open until after the dialog closes, because a Bitmap built from
                ' a stream needs that stream for as long as the bitmap is used.
                ms = New MemoryStream(b)

                Img = New Bitmap(ms)
            End If

            'check ขนาดจอที่ใช้แสดงภาพของผู้ใช้
            'กรณีที่ใหญกว่าจอ
            With f
                ' The viewer and the form start at the image's exact size, and the checks below
                ' then override the form's width and height.
                .imageView.Image = Img
                .imageView.Width = Img.Width
                .imageView.Height = Img.Height
                .Width = Img.Width
                .Height = Img.Height
            End With
            ' Example: on a 1920-wide working area, a 2400-wide image gives a 1000-wide scrolling
            ' form, while an 800-wide image gives an 804-wide form with no scrolling.
            If Img.Width > My.Computer.Screen.WorkingArea.Width Then
                f.Width = 1000
                f.AutoScroll = True
                f.panel.AutoScroll = True
            Else
                f.Width = Img.Width + 4
                f.AutoScroll = False
                f.panel.AutoScroll = False
            End If

            If Img.Height > My.Computer.Screen.WorkingArea.Height Then
                f.Height = 770
                f.AutoScroll = True
                f.panel.AutoScroll = True
            Else
                f.Height = Img.Height + 20
                ' Scrolling is recomputed from the width test here, so a wide but short image
                ' keeps the scrolling turned on by the width branch instead of losing it.
                f.AutoScroll = Img.Width > My.Computer.Screen.WorkingArea.Width
                f.panel.AutoScroll = Img.Width > My.Computer.Screen.WorkingArea.Width
            End If

            ' The form, bitmap and stream are disposed only after the user closes the modal
            ' dialog, because the viewer is still drawing the bitmap until then.
            f.ShowDialog()
            f.Dispose()
            Img.Dispose()
            If ms IsNot Nothing Then
                ms.Dispose()
            End If
        End If
    End Sub
#End Region

#Region "Get Data"
    Private Sub LoadData()
        ' The LEFT JOIN keeps assets that have no ASSET_DEPRE_INFO row, leaving their D columns
        ' null. Dates come back as text in style 103 (dd/mm/yyyy). The three *_NAME columns are
        ' returned as empty strings so assetTable has those columns.
        Dim query As String = _
                        " SELECT A.ASSET_CODE " & _
                        " ,A.ASSET_TYPE " & _
                        " ,A.ASSET_GROUP " & _
                        " ,A.ASSET_LOCATION " & _
                        " ,A.RESP_USER_ID " & _
                        " ,A.AC_CODE " & _
                        " ,A.AC_CODE_DEPRE " & _
                        " ,A.AC_CODE_ACC " & _
                        " ,A.PURCHASE_CODE " & _
                        " ,A.MODEL_THA " & _
                        " ,A.MODEL_ENG " & _
                        " ,A.QTY " & _
                        " ,A.BUY_PRICE " & _
                        " ,A.CAL_PRICE " & _
                        " ,CONVERT(VARCHAR(10), A.BUY_DATE, 103) BUY_DATE " & _
                        " ,A.LIFE " & _
                        " ,CONVERT(VARCHAR(10), A.EXPIRE_DATE, 103) EXPIRE_DATE " & _
                        " ,A.REFERENCE " & _
                        " ,A.REMARK " & _
                        " ,A.IMAGE " & _
                        " ,A.STATUS " & _
                        " ,CONVERT(VARCHAR(10), A.STATUS_DATE, 103) STATUS_DATE " & _
                        " ,A.STATUS_DETAIL " & _
                        " ,CONVERT(VARCHAR(10), A.INSTALL_DATE, 103) INSTALL_DATE " & _
                        " ,A.CANCEL_FLAG " & _
                        " ,A.OLD_ASSET_CODE " & _
                        " ,D.DEPRE_TYPE " & _
                        " ,D.DEPRE_RATE " & _
                        " ,CONVERT(VARCHAR(10), D.DEPRE_DATE, 103) DEPRE_DATE " & _
                        " ,D.DEPRE_TOTAL " & _
                        " ,D.DIV_FLAG " & _
                        " ,D.SCRAP_VALUE " & _
                        " ,D.SCRAP_FLAG " & _
                        " ,D.TRANS_FLAG " & _
                        " ,'' AC_CODE_NAME " & _
                        " ,'' AC_CODE_DEPRE_NAME " & _
                        " ,'' AC_CODE_ACC_NAME " & _
                        " FROM ASSET_ITEM A LEFT JOIN ASSET_DEPRE_INFO D ON A.ASSET_CODE = D.ASSET_CODE " & _
                        " WHERE (('" & lkupType.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_TYPE = '" & lkupType.EditValue.ToString.Replace("'", "''") & "')) " & _
                        "AND (('" & lkupGroup.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_GROUP = '" & lkupGroup.EditValue.ToString.Replace("'", "''") & "'))  " & _
                        "AND (('" & lkupLocation.EditValue.ToString.Replace("'", "''") & "' = 'All') OR (A.ASSET_LOCATION = '" & lkupLocation.EditValue.ToString.Replace("'", "''") & "'))  " & _
                        "ORDER BY A.ASSET_CODE ASC "

        ' The query text above is used only on the SQL Server branch. The MySQL branch passes
        ' assetQueryForMySQL() instead, so a change to the filters or columns has to be made in
        ' both.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.Open()
            g.fillDataTableForSQL(sqlconn, query, assetTable)
            sqlconn.Close()
        Else
            mysqlconn.Open()
            g.fillDataTableForMySQL(mysqlconn, assetQueryForMySQL(), assetTable)
            mysqlconn.Close()
        End If

    End Sub
#End Region

#Region "Delete Data"
    ''' <summary>
    ''' Needs both the group and the number. The confirmation shows the code as group, then the
    ''' trimmed LabelControl2 text, then the number.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Not tbxAssetGroup.Text = "" And Not tbxAssetNo.Text = "" Then
            If g.sendYesNo("ต้องการยกเลิกข้อมูลของทรัพย์สิน รหัส : " & tbxAssetGroup.Text & _
                            LabelControl2.Text.Trim & tbxAssetNo.Text & "  หรือไม่?") = DialogResult.Yes Then
                Dim trans As Boolean = False
                ' On either server the cancel runs in one transaction on the opened connection. It
                ' commits only if the delete method returns without throwing; otherwise it rolls
                ' back, shows the message and leaves trans False. The connection is closed in
                ' every case.
                If My.Settings.selectedServer = "SQL Server" Then
                    sqlconn.Open()
                    Dim transaction As SqlTransaction
                    transaction = sqlconn.BeginTransaction
                    Try
                        deleteDataForSQL(sqlconn, transaction)
                        transaction.Commit()
                        trans = True
                    Catch ex As Exception
                        transaction.Rollback()
                        trans = False
                        g.sendError(ex.Message)
                    Finally
                        sqlconn.Close()
                    End Try
                Else
                    mysqlconn.Open()
                    Dim transaction As MySqlTransaction
                    transaction = mysqlconn.BeginTransaction
                    Try
                        deleteDataForMySQL(mysqlconn, transaction)
                        transaction.Commit()
                        trans = True
                    Catch ex As Exception
                        transaction.Rollback()
                        trans = False
                        g.sendError(ex.Message)
                    Finally
                        mysqlconn.Close()
                    End Try
                End If

                ' Only after a commit is the grid reloaded and the fields cleared, so a failed
                ' cancel leaves the selection on screen.
                If trans = True Then
                    g.sendOK("ยกเลิกข้อมูลเรียบร้อย")
                    LoadData()
                    tbxAssetGroup.Text = ""
                    tbxAssetNo.Text = ""
                    formDataClear()
                End If
            End If
        Else
            g.sendError("กรุณาเลือกทรัพย์สินที่ต้องการยกเลิก")
        End If
    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' A status date must be on or after the last depreciation date if there is one, and otherwise
    ''' on or after the buy date. A g.dateCompare result of zero or more passes. A failing date is
    ''' cleared and refocused.
    ''' </summary>
    Private Sub tbxStDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxStDate.Leave
        If Not tbxStDate.Text = "" Then
            If g.checkDate(tbxStDate.Text) = True Then
                If Not tbxDepreDate.Text = "" Then
                    If g.dateCompare(tbxStDate.Text, tbxDepreDate.Text) >= 0 Then

                    Else
                        g.sendError("ต้องกรอกให้วันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค อยู่เท่ากับหรือหลังจากวันที่ถูกประมวลผลล่าสุดของทรัพย์สินนั้น")
                        tbxStDate.Text = ""
                        tbxStDate.Focus()
                    End If
                Else
                    If Not tbxBuyDate.Text = "" Then
                        If g.dateCompare(tbxStDate.Text, tbxBuyDate.Text) >= 0 Then

                        Else
                            g.sendError("ต้องกรอกให้วันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค อยู่เท่ากับหรือหลังจากวันที่ซื้อทรัพย์สิน")
                            tbxStDate.Text = ""
                            tbxStDate.Focus()
                        End If
                    Else
                        ' With neither a depreciation date nor a buy date, the status date is
                        ' cleared and focus moves to the buy date so that date gets filled first.
                        g.sendError("หากต้องการกรอกวันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค ต้องกรอกวันที่ซื้อทรัพย์สินก่อน")
                        tbxStDate.Text = ""
                        tbxBuyDate.Focus()
                    End If
                End If
            Else
                ' A date that fails g.checkDate keeps its text and only takes back the focus,
                ' unlike the range failures above, which clear the field.
                g.sendError("วันเดือนปีไม่สามารถใช้ได้")
                tbxStDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' An install date is checked against the buy date only, with the same rule of zero or more
    ''' from g.dateCompare. With no buy date, it is cleared and focus moves to the buy date.
    ''' </summary>
    Private Sub tbxInstallDate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxInstallDate.Leave
        If Not tbxInstallDate.Text = "" Then
            If g.checkDate(tbxInstallDate.Text) = True Then
                If Not tbxBuyDate.Text = "" Then
                    If g.dateCompare(tbxInstallDate.Text, tbxBuyDate.Text) >= 0 Then

                    Else
                        g.sendError("ต้องกรอกให้วันที่ติดตั้งอยู่เท่ากับหรือหลังจากวันที่ซื้อทรัพย์สิน")
                        tbxInstallDate.Text = ""
                        tbxInstallDate.Focus()
                    End If
                Else
                    g.sendError("หากต้องการกรอกวันที่ติดตั้งเครื่องจักร ต้องกรอกวันที่ซื้อทรัพย์สินก่อน")
                    tbxInstallDate.Text = ""
                    tbxBuyDate.Focus()
                End If
            Else
                g.sendError("วันเดือนปีไม่สามารถใช้ได้")
                tbxInstallDate.Focus()
            End If
        End If
    End Sub
#End Region

#Region " Clear form "
    ''' <summary>
    ''' Runs initialData first and then empties the asset number and the rest of the entry fields.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        initialData()
        tbxAssetNo.Text = ""
        formDataClear()
    End Sub
#End Region

#Region "Lock Control after processed"
    ''' <summary>
    ''' An empty DEPRE_DATE on the focused row unlocks cost, life, buy date, install date and
    ''' depreciation type; any value locks them. A null from the LEFT JOIN turns into an empty
    ''' string through ToString.
    ''' </summary>
    Private Sub lockControl()
        If assetGridView.GetFocusedRowCellValue("DEPRE_DATE").ToString = "" Then
            tbxBuyDate.Enabled = True
            tbxLife.Enabled = True
            tbxStDate.Enabled = True
            tbxInstallDate.Enabled = True
            tbxBuyPrice.Enabled = True
            tbxCalcPrice.Enabled = True
            rdoDepreType.Enabled = True
        Else
            tbxBuyDate.Enabled = False
            tbxLife.Enabled = False
            tbxInstallDate.Enabled = False
            tbxBuyPrice.Enabled = False
            tbxCalcPrice.Enabled = False
            rdoDepreType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Indexes 1, 2, 3 and 7 show the status date and detail. Indexes 0, 4, 5 and 6 hide them, with
    ''' 0 in yellow-green, 4 and 6 in red, and 5 in black.
    ''' </summary>
    Private Sub setStatusCtl()
        If cmbStatus.SelectedIndex = 0 Then
            lblStatus.Visible = False
            tbxStDate.Visible = False
            memStDetail.Visible = False
            cmbStatus.ForeColor = Color.YellowGreen
        ElseIf cmbStatus.SelectedIndex = 1 Or cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Or cmbStatus.SelectedIndex = 7 Then
            cmbStatus.ForeColor = Color.Black
            lblStatus.Visible = True
            tbxStDate.Visible = True
            memStDetail.Visible = True
            ' When the saved status oldStatus is itself 1, 2, 3 or 7, picking that same index
            ' brings back oldSTDate and oldSTDetail, and any other index empties them. Example:
            ' with oldStatus "2", index 2 restores the saved values and index 3 clears them. For
            ' any other oldStatus the fields are left unchanged.
            If oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "7" Then
                If cmbStatus.SelectedIndex = Convert.ToInt16(oldStatus) Then
                    tbxStDate.Text = oldSTDate
                    memStDetail.Text = oldSTDetail
                Else
                    tbxStDate.Text = ""
                    memStDetail.Text = ""
                End If
            End If
        ElseIf cmbStatus.SelectedIndex = 4 Or cmbStatus.SelectedIndex = 6 Then
            lblStatus.Visible = False
            tbxStDate.Visible = False
            memStDetail.Visible = False
            cmbStatus.ForeColor = Color.Red
        ElseIf cmbStatus.SelectedIndex = 5 Then
            cmbStatus.ForeColor = Color.Black
            lblStatus.Visible = False
            tbxStDate.Visible = False
            memStDetail.Visible = False
        End If
    End Sub

#End Region

End Class
