' Loads the focused asset grid row into the edit form, shows its picture, checks the form before
' saving and turns editing of depreciation fields on or off. getItemInfo copies each column into a
' control and keeps the row's type, group, location, status, status date and status detail in the
' _slct_ and old fields. It then calls showImage, calcNetPrice, setDepreCtl and lockControl in
' that order. checkData later reads those kept fields, so an edited row can pass with blank
' lookups, and a status change is judged against oldStatus. getImage reads the file at imagePath
' into a byte array.
Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure. That failure shows a message
    ''' through g.sendError, moves focus to the control at fault and returns False. True comes back
    ''' only when every rule passes.
    ''' </summary>
    Private Function checkData() As Boolean
        '===================================
        If lkupType.EditValue = "" Or lkupType.Text = "" Or lkupType.EditValue = "All" Or lkupType.Text = "All" Then
            If _slct_Type = "" Then
                g.sendError("กรุณาเลือกประเภทของทรัพย์สิน [Asset Type]")
                lkupType.Focus()
                Return False
            End If
        Else
            ' Location is checked only when a type is chosen.
            If tbxAssetGroup.Text = "" Then
                If _slct_Group = "" Then
                    g.sendError("กรุณาเลือกกลุ่มของทรัพย์สิน [Asset Group]")
                    lkupGroup.Focus()
                    Return False
                End If
            End If
            '===================================
            If lkupLocation.EditValue = "" Or lkupLocation.Text = "" Or lkupLocation.EditValue = "All" Or lkupLocation.Text = "All" Then
                If _slct_Location = "" Then
                    g.sendError("กรุณาเลือกสถานที่เก็บทรัพย์สิน [Asset Location]")
                    lkupLocation.Focus()
                    Return False
                End If
            End If
        End If
        '===================================
        If tbxModelTH.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายทรัพย์สินภาษาไทย [Model (THA)]")
            tbxModelTH.Focus()
            Return False
        End If
        '===================================
        If tbxModelEN.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายทรัพย์สินภาษาอังกฤษ [Model (ENG)]")
            tbxModelEN.Focus()
            Return False
        End If
        '===================================
        If tbxBuyDate.Text = "" Then
            g.sendError("กรุณากรอกวันที่ซื้อทรัพย์สิน [Buy Date]")
            tbxBuyDate.Focus()
            Return False
        End If
        '===================================
        If tbxLife.Text = "" Then

            g.sendError("กรุณากรอกอายุของทรัพย์สิน [Life]")
            tbxLife.Focus()
            Return False

        End If
        '===================================
        If spinQty.Value = "0" Then
            g.sendError("กรุณากรอกจำนวนทรัพย์สิน [Qty]")
            spinQty.Focus()
            Return False
        End If
        '===================================
        If tbxBuyPrice.Text = "" Then
            g.sendError("กรุณากรอกราคาซื้อสุทธิ [Buy Price]")
            tbxBuyPrice.Focus()
            Return False
        End If
        '===================================
        If tbxCalcPrice.Text = "" Then
            g.sendError("กรุณากรอกราคาที่ใช้คิดค่าเสื่อมราคา [Calc. Price]")
            tbxCalcPrice.Focus()
            Return False
        End If
        '===================================
        If tbxScrapValue.Text = "" Then
            g.sendError("กรุณากรอกราคาซากของทรัพย์สิน [Scrap Value]")
            tbxScrapValue.Focus()
            Return False
        End If
        '===================================
        If cmbStatus.SelectedIndex = 1 Or cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Or cmbStatus.SelectedIndex = 7 Then
            If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                g.sendError("กรุณากรอกวันเดือนปีประกอบข้อมูลสถานะของทรัพย์สิน (ในกรณีที่ทรัพย์สิน สูญหาย ขาย หรือบริจาค) [Status Date]")
                tbxStDate.Focus()
                Return False
            End If
        Else
            ' oldStatus is filled only by getItemInfo. While it is empty, no status transition is
            ' checked.
            If oldStatus <> "" Then
                If cmbStatus.SelectedIndex = 0 Then
                    ' Returning to index 0 from old status "5" needs an install date. Returning
                    ' from "1", "2", "3", "4" or "7" is refused outright. For example, a row
                    ' loaded with STATUS "2" and set to index 0 fails, and the combo goes back to
                    ' index 2.
                    If oldStatus = "5" And tbxInstallDate.Text = "" Then
                        g.sendError("กรุณากรอกวันเดือนปีที่ติดตั้งเครื่องจักร [Install Date]")
                        tbxInstallDate.Focus()
                        Return False
                    ElseIf oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "4" Or oldStatus = "7" Then
                        g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะจาก สูญหาย ขาย บริจาค หรือหมดอายุ กลับไปเป็นสถานะปกติได้ [Install Date]")
                        cmbStatus.SelectedIndex = oldStatus
                        Return False
                    End If
                End If
            End If
        End If
        '===================================
        Return True
    End Function

    ''' <summary>
    ''' FileMode.Open throws if the file at imagePath does not exist. A 1000-byte file gives an
    ''' array with indexes 0 to 999, filled by one Read call.
    ''' </summary>
    Private Function getImage() As Byte()
        Dim fs As New System.IO.FileStream(imagePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' A Visual Basic array bound is the last index, so the bound is one less than the file
        ' length.
        Dim picbyte(CInt(fs.Length) - 1) As Byte

        fs.Read(picbyte, 0, CInt(fs.Length))
        fs.Close()

        Return picbyte
    End Function

    ''' <summary>
    ''' Every value is read from the focused row with ToString, so the controls get text even for
    ''' numeric or date columns.
    ''' </summary>
    Private Sub getItemInfo()
        ' These kept values let checkData accept the row when the lookups are blank or set to
        ' "All".
        _slct_Type = assetGridView.GetFocusedRowCellValue("ASSET_TYPE").ToString
        _slct_Group = assetGridView.GetFocusedRowCellValue("ASSET_GROUP").ToString
        _slct_Location = assetGridView.GetFocusedRowCellValue("ASSET_LOCATION").ToString
        If _slct_Group.Trim <> "" Then
            tbxAssetGroup.Text = _slct_Group
        Else
            tbxAssetGroup.Text = ""
        End If
        ' The asset number is the second piece left after splitting ASSET_CODE on the text of
        ' LabelControl2.
        tbxAssetNo.Text = assetGridView.GetFocusedRowCellValue("ASSET_CODE").ToString.Split(LabelControl2.Text.Trim)(1)
        ' The STATUS text becomes the combo index and is also kept as oldStatus, the baseline for
        ' the transition rules in checkData.
        cmbStatus.SelectedIndex = assetGridView.GetFocusedRowCellValue("STATUS").ToString
        oldStatus = assetGridView.GetFocusedRowCellValue("STATUS").ToString
        tbxModelTH.Text = assetGridView.GetFocusedRowCellValue("MODEL_THA").ToString
        tbxModelEN.Text = assetGridView.GetFocusedRowCellValue("MODEL_ENG").ToString
        tbxBuyDate.Text = assetGridView.GetFocusedRowCellValue("BUY_DATE").ToString
        tbxLife.Text = assetGridView.GetFocusedRowCellValue("LIFE").ToString
        tbxExpireDate.Text = assetGridView.GetFocusedRowCellValue("EXPIRE_DATE").ToString
        spinQty.Value = assetGridView.GetFocusedRowCellValue("QTY").ToString
        tbxReference.Text = assetGridView.GetFocusedRowCellValue("REFERENCE").ToString
        tbxRemark.Text = assetGridView.GetFocusedRowCellValue("REMARK").ToString

        ' showImage runs before the status fields are filled. It reads only the IMAGE column.
        showImage()
        tbxStDate.Text = assetGridView.GetFocusedRowCellValue("STATUS_DATE").ToString
        ' The loaded status date and detail are kept beside the editable controls, so they can be
        ' compared after the user edits them.
        oldSTDate = assetGridView.GetFocusedRowCellValue("STATUS_DATE").ToString
        memStDetail.Text = assetGridView.GetFocusedRowCellValue("STATUS_DETAIL").ToString
        oldSTDetail = assetGridView.GetFocusedRowCellValue("STATUS_DETAIL").ToString

        tbxInstallDate.Text = assetGridView.GetFocusedRowCellValue("INSTALL_DATE").ToString

        tbxBuyPrice.Text = assetGridView.GetFocusedRowCellValue("BUY_PRICE").ToString
        tbxCalcPrice.Text = assetGridView.GetFocusedRowCellValue("CAL_PRICE").ToString
        tbxScrapValue.Text = assetGridView.GetFocusedRowCellValue("SCRAP_VALUE").ToString

        ' SL, DB and SYD map to radio indexes 0, 1 and 2. Any other value leaves the radio group
        ' at its previous choice.
        Select Case assetGridView.GetFocusedRowCellValue("DEPRE_TYPE").ToString.Trim
            Case "SL"
                rdoDepreType.SelectedIndex = 0
            Case "DB"
                rdoDepreType.SelectedIndex = 1
            Case "SYD"
                rdoDepreType.SelectedIndex = 2
        End Select
        tbxDepreRate.Text = assetGridView.GetFocusedRowCellValue("DEPRE_RATE").ToString

        ' Only "D" selects index 0. Any other value, blank included, selects index 1. The same
        ' pattern applies to SCRAP_FLAG with "IN".
        If assetGridView.GetFocusedRowCellValue("DIV_FLAG").ToString.Trim = "D" Then
            rdoClacFlag.SelectedIndex = 0
        Else
            rdoClacFlag.SelectedIndex = 1
        End If

        If assetGridView.GetFocusedRowCellValue("SCRAP_FLAG").ToString.Trim = "IN" Then
            rdoScrapFlag.SelectedIndex = 0
        Else
            rdoScrapFlag.SelectedIndex = 1
        End If

        tbxDepreDate.Text = assetGridView.GetFocusedRowCellValue("DEPRE_DATE").ToString
        tbxAccDepre.Text = assetGridView.GetFocusedRowCellValue("DEPRE_TOTAL").ToString

        tbxACCode.Text = assetGridView.GetFocusedRowCellValue("AC_CODE").ToString
        tbxACCodeName.Text = assetGridView.GetFocusedRowCellValue("AC_CODE_NAME").ToString
        tbxDepreACCode.Text = assetGridView.GetFocusedRowCellValue("AC_CODE_DEPRE").ToString
        tbxDepreACCodeName.Text = assetGridView.GetFocusedRowCellValue("AC_CODE_DEPRE_NAME").ToString
        tbxAccACCode.Text = assetGridView.GetFocusedRowCellValue("AC_CODE_ACC").ToString
        tbxAccACCodeName.Text = assetGridView.GetFocusedRowCellValue("AC_CODE_ACC_NAME").ToString
        tbxPurchaseCode.Text = assetGridView.GetFocusedRowCellValue("PURCHASE_CODE").ToString
        tbxOldAssetCode.Text = assetGridView.GetFocusedRowCellValue("OLD_ASSET_CODE").ToString

        ' A row marked "*" in CANCEL_FLAG cannot be saved or deleted from the form. Any other row
        ' re-enables both buttons.
        If assetGridView.GetFocusedRowCellValue("CANCEL_FLAG").ToString = "*" Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
        Else
            btnSave.Enabled = True
            btnDelete.Enabled = True
        End If

        ' These calls come last because setDepreCtl reads tbxDepreDate and cmbStatus, which are
        ' set above.
        calcNetPrice()
        setDepreCtl()
        lockControl()
    End Sub

    ''' <summary>
    ''' A missing or empty picture clears both the picture box and imagePath.
    ''' </summary>
    Private Sub showImage()
        If assetGridView.GetFocusedRowCellValue("IMAGE").ToString = "" Then
            imagePath = ""
            imgSample.Image = Nothing
        Else
            ' The bytes come from the first selected row, while the empty test above reads the
            ' focused row.
            Dim index As Integer = assetGridView.GetSelectedRows(0)
            Dim imageData As Byte() = assetGridView.GetRowCellValue(index, "IMAGE")

            ' An empty array clears the picture and imagePath.
            If imageData.Length > 0 Then
                Dim ms As New MemoryStream(imageData)
                Dim bm As New Bitmap(ms)

                ' The thumbnail is always 165 by 96 pixels whatever the source size. The source is
                ' stretched to 164 by 95 from the top-left corner.
                Dim bm2 As New Bitmap(165, 96)
                Dim g As Graphics = Graphics.FromImage(bm2)
                g.DrawImage(bm, 0, 0, bm2.Width - 1, bm2.Height - 1)
                ' The Graphics, the source bitmap and the stream are released. Only bm2 stays
                ' alive, held by imgSample.
                g.Dispose()
                bm.Dispose()
                ms.Dispose()
                imgSample.Image = bm2
            Else
                imagePath = ""
                imgSample.Image = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' A non-empty depreciation date locks purchase price, calculation price, scrap value, buy
    ''' date, life and install date. Without a date, all of these unlock together with the status
    ''' fields.
    ''' </summary>
    Private Sub setDepreCtl()
        If tbxDepreDate.Text <> "" Or tbxDepreDate.Text.Length > 0 Then
            ' Once depreciation exists, status indexes 1, 2, 3 and 7 also lock the status date and
            ' detail, so those recorded values stay as loaded.
            If cmbStatus.SelectedIndex = 1 Or cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Or cmbStatus.SelectedIndex = 7 Then
                tbxStDate.Enabled = False
                memStDetail.Enabled = False
            Else
                tbxStDate.Enabled = True
                memStDetail.Enabled = True
            End If
            tbxBuyPrice.Enabled = False
            tbxCalcPrice.Enabled = False
            tbxScrapValue.Enabled = False
            tbxBuyDate.Enabled = False
            tbxLife.Enabled = False
            tbxInstallDate.Enabled = False
        Else
            tbxBuyPrice.Enabled = True
            tbxCalcPrice.Enabled = True
            tbxScrapValue.Enabled = True
            tbxBuyDate.Enabled = True
            tbxLife.Enabled = True
            tbxStDate.Enabled = True
            memStDetail.Enabled = True
            tbxInstallDate.Enabled = True
        End If
    End Sub

End Class
