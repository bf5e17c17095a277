' Handles the image, list, cancel, date-check and control-state logic of an asset register form.
' The image path chosen in btnBrowse_Click is shared with btnZoom_Click, which falls back to the
' IMAGE bytes of the focused grid row when that path is empty. LoadData refills assetTable from
' SQL Server and is rerun after a committed cancel. oldStatus, oldSTDate and oldSTDetail must
' already hold the saved status values before setStatusCtl runs, so it can restore them when the
' same status is picked again.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps imagePath only for images no larger than 1000 pixels on either side. Larger ones are
    ''' rejected and the path is cleared, but the previous preview stays. Accepted images are
    ''' stretched into a fixed 165 x 96 thumbnail whatever their aspect ratio, so an 800 x 300 image
    ''' is squeezed to that size.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        With imageOpenDialog
            .RestoreDirectory = True
            .Title = "เลือกไฟล์ภาพ"
            .Filter = "JPEG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png|BMP (*.bmp)|*.bmp"
        End With
        If Me.imageOpenDialog.ShowDialog = DialogResult.OK AndAlso (imageOpenDialog.FileName <> "" Or imageOpenDialog.FileName.Length > 0) Then
            Me.imagePath = imageOpenDialog.FileName
            ' The full bitmap is only used to read its size and draw the thumbnail, and it is
            ' disposed after either branch so the file is not held open.
            Dim imageOrignal As System.Drawing.Image = New System.Drawing.Bitmap(Me.imagePath)
            If imageOrignal.Width > 1000 Or imageOrignal.Height > 1000 Then
                MsgBox("ภาพมีขนาดใหญ่กว่า 1000 x 1000 pixels. กรุณาลดขนาดภาพเพื่อการแสดงผลที่เหมาะสม", MsgBoxStyle.Critical, "คำเตือน")
                Me.imagePath = ""
            Else
                Dim b As New Bitmap(165, 96)
                Dim g As Graphics = Graphics.FromImage(b)
                ' Draws the whole source into a 164 x 95 rectangle at the origin of the thumbnail
                ' bitmap.
                g.DrawImage(imageOrignal, 0, 0, b.Width - 1, b.Height - 1)
                g.Dispose()
                Me.imgSample.Image = b
            End If
            imageOrignal.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shows the image at natural size in a fullImage dialog. An accepted browsed file takes
    ''' priority; otherwise the bytes in the focused row's IMAGE column are decoded.
    ''' </summary>
    Private Sub btnZoom_Click(sender As System.Object, e As System.EventArgs) Handles btnZoom.Click
        If Me.imgSample.Image Is Nothing Then
            Return
        End If
        Dim pf As New fullImage

        Dim img As Image
        ' imagePath is non-empty only after an accepted browse, because a rejected image clears
        ' it.
        If Me.imagePath <> "" Then
            img = New Bitmap(imageOpenDialog.FileName)
        Else
            Dim row As Integer = Me.assetGridView.GetSelectedRows()(0)

            Dim b As Byte() = Me.assetGridView.GetFocusedRowCellValue("IMAGE")
            Dim ms As New System.IO.MemoryStream(b)
            img = New Bitmap(ms)
        End If

        With pf
            .imageView.Image = img
            .imageView.Width = img.Width
            .imageView.Height = img.Height
            .Width = img.Width
            .Height = img.Height
        End With

        ' Each window dimension follows the image plus a small margin (4 wide, 20 tall) when it
        ' fits the screen working area. Otherwise it is fixed at 1000 wide or 770 tall with
        ' scrolling. For example, a 2000 x 500 image on a 1920 x 1040 working area gives a 1000 x
        ' 520 window with scrolling on.
        If img.Width > My.Computer.Screen.WorkingArea.Width Then
            pf.Width = 1000
            pf.AutoScroll = True
            pf.panel.AutoScroll = True
        Else
            pf.Width = img.Width + 4
            pf.AutoScroll = False
            pf.panel.AutoScroll = False
        End If
        If img.Height > My.Computer.Screen.WorkingArea.Height Then
            pf.Height = 770
            pf.AutoScroll = True
            pf.panel.AutoScroll = True
        Else
            pf.Height = img.Height + 20
            ' When the height fits, scrolling is recomputed from the width test so a too-wide
            ' image keeps the scrolling switched on above.
            pf.AutoScroll = (img.Width > My.Computer.Screen.WorkingArea.Width)
            pf.panel.AutoScroll = (img.Width > My.Computer.Screen.WorkingArea.Width)
        End If
        pf.ShowDialog()
        ' The image is disposed only after the modal dialog has closed.
        img.Dispose()
    End Sub


    ''' <summary>
    ''' Left-joins ASSET_DEPRE_INFO so assets without a depreciation row still appear, with empty D
    ''' columns. Dates are returned as dd/mm/yyyy text by style 103, and the three AC_CODE_*_NAME
    ''' columns are empty placeholders. Single quotes in the lookup values are doubled so the
    ''' literals stay intact.
    ''' </summary>
    Private Sub LoadData()
        Dim sqlStr As String
        Dim typeValue As String = Me.lkupType.EditValue.ToString.Replace("'", "''")
        Dim groupValue As String = Me.lkupGroup.EditValue.ToString.Replace("'", "''")
        Dim locationValue As String = Me.lkupLocation.EditValue.ToString.Replace("'", "''")
        sqlStr = " SELECT A.ASSET_CODE  ,A.ASSET_TYPE  ,A.ASSET_GROUP  ,A.ASSET_LOCATION  ," & _
                 "A.RESP_USER_ID  ,A.AC_CODE  ,A.AC_CODE_DEPRE  ,A.AC_CODE_ACC  ,A.PURCHASE_CODE  ,A.MODEL_THA  ,A.MODEL_ENG  ,A.QTY  " & _
                 ",A.BUY_PRICE  ,A.CAL_PRICE  ,CONVERT(VARCHAR(10), A.BUY_DATE, 103) BUY_DATE  ,A.LIFE  " & _
                 ",CONVERT(VARCHAR(10), A.EXPIRE_DATE, 103) EXPIRE_DATE  ,A.REFERENCE  ,A.REMARK  ," & _
                 "A.IMAGE  ,A.STATUS  ,CONVERT(VARCHAR(10), A.STATUS_DATE, 103) STATUS_DATE  ,A.STATUS_DETAIL  ," & _
                 "CONVERT(VARCHAR(10), A.INSTALL_DATE, 103) INSTALL_DATE  ,A.CANCEL_FLAG  ,A.OLD_ASSET_CODE  ,D.DEPRE_TYPE  ," & _
                 "D.DEPRE_RATE  ,CONVERT(VARCHAR(10), D.DEPRE_DATE, 103) DEPRE_DATE  ,D.DEPRE_TOTAL  ,D.DIV_FLAG  ,D.SCRAP_VALUE  ," & _
                 "D.SCRAP_FLAG  ,D.TRANS_FLAG  ,'' AC_CODE_NAME  ,'' AC_CODE_DEPRE_NAME  ,'' AC_CODE_ACC_NAME  " & _
                 "FROM ASSET_ITEM A LEFT JOIN ASSET_DEPRE_INFO D ON A.ASSET_CODE = D.ASSET_CODE  "
        ' Each filter is skipped when its lookup value is All. For example, type All and group G1
        ' make the first test true, so the rows are limited to group G1 at any location.
        sqlStr += "WHERE (('" + typeValue + "' = 'All') OR (A.ASSET_TYPE = '" + typeValue + "')) " & _
                  "AND (('" + groupValue + "' = 'All') OR (A.ASSET_GROUP = '" + groupValue + "'))  " & _
                  "AND (('" + locationValue + "' = 'All') OR (A.ASSET_LOCATION = '" + locationValue + "'))  " & _
                  "ORDER BY A.ASSET_CODE ASC "

        ' Uses the SQL Server connection whatever selectedServer holds.
        Me.sqlconn.Open()
        g.fillDataTableForSQL(Me.sqlconn, sqlStr, Me.assetTable)
        Me.sqlconn.Close()
    End Sub
    ''' <summary>
    ''' Needs both group and number text before asking. The question joins the group, the trimmed
    ''' LabelControl2 text and the number. The work runs in a transaction on SQL Server when
    ''' selectedServer is "SQL Server" and on MySQL for any other value. A failure rolls back and
    ''' reports, and the connection closes in Finally either way. Only a committed cancel reloads
    ''' the list and clears the form.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        If Me.tbxAssetGroup.Text <> "" And Me.tbxAssetNo.Text <> "" Then
            If g.sendYesNo("ต้องการยกเลิกข้อมูลของทรัพย์สิน รหัส : " + Me.tbxAssetGroup.Text + Me.LabelControl2.Text.Trim + Me.tbxAssetNo.Text + "  หรือไม่?") = DialogResult.Yes Then
                Dim check As Boolean = False
                If My.Settings.selectedServer = "SQL Server" Then
                    Me.sqlconn.Open()
                    Dim sqlTx As SqlTransaction = Me.sqlconn.BeginTransaction
                    Try
                        deleteDataForSQL(sqlconn, sqlTx)
                        sqlTx.Commit()
                        check = True
                    Catch ex As Exception
                        sqlTx.Rollback()
                        check = False
                        g.sendError(ex.Message)
                    Finally
                        Me.sqlconn.Close()
                    End Try
                Else
                    Me.mysqlconn.Open()
                    Dim mysqlTx As MySqlTransaction = Me.mysqlconn.BeginTransaction
                    Try
                        deleteDataForMySQL(mysqlconn, mysqlTx)
                        mysqlTx.Commit()
                        check = True
                    Catch ex As Exception
                        mysqlTx.Rollback()
                        check = False
                        g.sendError(ex.Message)
                    Finally
                        Me.mysqlconn.Close()
                    End Try
                End If

                If check Then
                    g.sendOK("ยกเลิกข้อมูลเรียบร้อย")
                    LoadData()
                    Me.tbxAssetGroup.Text = ""
                    Me.tbxAssetNo.Text = ""
                    formDataClear()
                End If
            End If
        Else
            g.sendError("กรุณาเลือกทรัพย์สินที่ต้องการยกเลิก")
        End If
    End Sub

    ''' <summary>
    ''' An empty status date is accepted. Otherwise it must not be earlier than the last
    ''' depreciation date when one is shown, or else the buy date. With neither date present, it is
    ''' cleared and focus moves to the buy date. A dateCompare result of zero or more counts as not
    ''' earlier. An invalid date keeps its text and takes focus back.
    ''' </summary>
    Private Sub tbxStDate_Leave(sender As System.Object, e As System.EventArgs) Handles tbxStDate.Leave
        If Me.tbxStDate.Text = "" Then
            ' nothing
        Else
            If g.checkDate(Me.tbxStDate.Text) Then
                If Me.tbxDepreDate.Text <> "" Then
                    Dim compResult As Integer = g.dateCompare(Me.tbxStDate.Text, Me.tbxDepreDate.Text)
                    If compResult >= 0 Then
                        'nothing
                    Else
                        g.sendError("ต้องกรอกให้วันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค อยู่เท่ากับหรือหลังจากวันที่ถูกประมวลผลล่าสุดของทรัพย์สินนั้น")
                        Me.tbxStDate.Text = ""
                        Me.tbxStDate.Focus()
                    End If
                ElseIf Me.tbxBuyDate.Text <> "" Then
                    Dim compResult As Integer = g.dateCompare(Me.tbxStDate.Text, Me.tbxBuyDate.Text)
                    If compResult >= 0 Then
                        'nothing
                    Else
                        g.sendError("ต้องกรอกให้วันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค อยู่เท่ากับหรือหลังจากวันที่ซื้อทรัพย์สิน")
                        Me.tbxStDate.Text = ""
                        Me.tbxStDate.Focus()
                    End If
                Else
                    g.sendError("หากต้องการกรอกวันที่ทรัพย์สินสูญหาย ขาย หรือบริจาค ต้องกรอกวันที่ซื้อทรัพย์สินก่อน")
                    Me.tbxStDate.Text = ""
                    Me.tbxBuyDate.Focus()
                End If
            Else
                g.sendError("วันเดือนปีไม่สามารถใช้ได้")
                Me.tbxStDate.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks the install date against the buy date only, with the same empty, invalid and
    ''' missing-buy-date handling as the status date.
    ''' </summary>
    Private Sub tbxInstallDate_Leave(sender As System.Object, e As System.EventArgs) Handles tbxInstallDate.Leave
        If Me.tbxInstallDate.Text = "" Then
            ' nothing
        Else
            If g.checkDate(Me.tbxInstallDate.Text) Then
                If Me.tbxBuyDate.Text <> "" Then
                    Dim compResult As Integer = g.dateCompare(Me.tbxInstallDate.Text, Me.tbxBuyDate.Text)
                    If compResult >= 0 Then
                        'nothing
                    Else
                        g.sendError("ต้องกรอกให้วันที่ติดตั้งอยู่เท่ากับหรือหลังจากวันที่ซื้อทรัพย์สิน")
                        Me.tbxInstallDate.Text = ""
                        Me.tbxInstallDate.Focus()
                    End If
                Else
                    g.sendError("หากต้องการกรอกวันที่ติดตั้งเครื่องจักร ต้องกรอกวันที่ซื้อทรัพย์สินก่อน")
                    Me.tbxInstallDate.Text = ""
                    Me.tbxBuyDate.Focus()
                End If
            Else
                g.sendError("วันเดือนปีไม่สามารถใช้ได้")
                Me.tbxInstallDate.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' initialData runs first, then the asset number is emptied before formDataClear.
    ''' </summary>
    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        initialData()
        Me.tbxAssetNo.Text = ""
        formDataClear()
    End Sub

    ''' <summary>
    ''' An empty DEPRE_DATE on the focused row keeps cost, life, date and depreciation-type fields
    ''' editable. Once a depreciation date exists they are locked, but tbxStDate is left unchanged,
    ''' so the status date can still be entered.
    ''' </summary>
    Private Sub lockControl()
        If Me.assetGridView.GetFocusedRowCellValue("DEPRE_DATE").ToString = "" Then
            Me.tbxBuyDate.Enabled = True
            Me.tbxLife.Enabled = True
            Me.tbxStDate.Enabled = True
            Me.tbxInstallDate.Enabled = True
            Me.tbxBuyPrice.Enabled = True
            Me.tbxCalcPrice.Enabled = True
            Me.rdoDepreType.Enabled = True
        Else
            Me.tbxBuyDate.Enabled = False
            Me.tbxLife.Enabled = False
            Me.tbxInstallDate.Enabled = False
            Me.tbxBuyPrice.Enabled = False
            Me.tbxCalcPrice.Enabled = False
            Me.rdoDepreType.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Index 0 is green with the status fields hidden. Indexes 1, 2, 3 and 7 show the status date
    ''' and detail. Indexes 4 and 6 are red and hidden, and 5 is black and hidden.
    ''' </summary>
    Private Sub setStatusCtl()
        If Me.cmbStatus.SelectedIndex = 0 Then ' ใช้งาน
            Me.lblStatus.Visible = False
            Me.tbxStDate.Visible = False
            Me.memStDetail.Visible = False
            Me.cmbStatus.ForeColor = Color.YellowGreen
        ElseIf Me.cmbStatus.SelectedIndex = 1 Or Me.cmbStatus.SelectedIndex = 2 Or Me.cmbStatus.SelectedIndex = 3 Or Me.cmbStatus.SelectedIndex = 7 Then  ' สูญหาย-ขาย-บริจาค
            Me.cmbStatus.ForeColor = Color.Black
            Me.lblStatus.Visible = True
            Me.tbxStDate.Visible = True
            Me.memStDetail.Visible = True
            ' Saved values are restored only when the stored status is one of the four
            ' date-bearing codes and equals the new index. With oldStatus "2", reselecting index 2
            ' restores oldSTDate, while picking 3 clears both fields. With any other stored
            ' status, the fields keep their current text.
            If Me.oldStatus = "1" Or Me.oldStatus = "2" Or Me.oldStatus = "3" Or Me.oldStatus = "7" Then
                If Me.cmbStatus.SelectedIndex = Convert.ToInt16(Me.oldStatus) Then
                    Me.tbxStDate.Text = Me.oldSTDate
                    Me.memStDetail.Text = Me.oldSTDetail
                Else
                    Me.tbxStDate.Text = ""
                    Me.memStDetail.Text = ""
                End If
            End If
        ElseIf Me.cmbStatus.SelectedIndex = 4 Or Me.cmbStatus.SelectedIndex = 6 Then ' ยกเลิก - จำหน่าย
            Me.lblStatus.Visible = False
            Me.tbxStDate.Visible = False
            Me.memStDetail.Visible = False
            Me.cmbStatus.ForeColor = Color.Red

        ElseIf Me.cmbStatus.SelectedIndex = 5 Then ' รอตรวจสอบ
            Me.cmbStatus.ForeColor = Color.Black
            Me.lblStatus.Visible = False
            Me.tbxStDate.Visible = False
            Me.memStDetail.Visible = False
        End If
    End Sub

End Class
