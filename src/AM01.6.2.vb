' Loads, validates and locks asset records on the AM01 form. getItemInfo copies the focused
' assetGridView row into the detail and finance controls and remembers the type, group and
' location (_slct_ fields) and the previous status, status date and status detail (oldStatus,
' oldSTDate, oldSTDetail). It then calls showImage, calcNetPrice, setDepreCtl and lockControl.
' checkData uses those remembered values: an empty-looking selection passes when getItemInfo has
' filled the matching _slct_ field, and status changes are judged against oldStatus. getImage
' reads the file named by imagePath into a byte array.
Imports DevExpress.XtraEditors
Imports System.IO


Partial Public Class AM01
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when every check passes. The first failing check shows its message through
    ''' g.sendError, focuses the matching control and returns False, so the checks after it never
    ''' run.
    ''' </summary>
    Private Function checkData() As Boolean

        ' The three selection checks are separate, so each call examines type, group and location
        ' in turn whenever one looks empty, or is still "All".
        If lkupType.EditValue = "" Or lkupType.Text = "" Or lkupType.EditValue = "All" Or lkupType.Text = "All" Then
            ' While editing a row loaded by getItemInfo, the lookup may show empty or "All". In
            ' that case the remembered _slct_Type satisfies the check.
            If _slct_Type = "" Then
                g.sendError("กรุณาเลือกประเภทของทรัพย์สิน [Asset Type]")
                lkupType.Focus()
                Return False
            End If
        End If
        ' The group is judged by tbxAssetGroup's text and by _slct_Group, but focus goes to
        ' lkupGroup.
        If tbxAssetGroup.Text = "" Then
            If _slct_Group = "" Then
                g.sendError("กรุณาเลือกกลุ่มของทรัพย์สิน [Asset Group]")
                lkupGroup.Focus()
                Return False
            End If
        End If
        If lkupLocation.EditValue = "" Or lkupLocation.Text = "" Or lkupLocation.EditValue = "All" Or lkupLocation.Text = "All" Then
            If _slct_Location = "" Then
                g.sendError("กรุณาเลือกสถานที่เก็บทรัพย์สิน [Asset Location]")
                lkupLocation.Focus()
                Return False
            End If
        End If

        If tbxModelTH.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายทรัพย์สินภาษาไทย [Model (THA)]")
            tbxModelTH.Focus()
            Return False
        End If

        If tbxModelEN.Text = "" Then
            g.sendError("กรุณากรอกคำอธิบายทรัพย์สินภาษาอังกฤษ [Model (ENG)]")
            tbxModelEN.Focus()
            Return False
        End If

        If tbxBuyDate.Text = "" Then
            g.sendError("กรุณากรอกวันที่ซื้อทรัพย์สิน [Buy Date]")
            tbxBuyDate.Focus()
            Return False
        End If

        If tbxLife.Text = "" Then
            g.sendError("กรุณากรอกอายุของทรัพย์สิน [Life]")
            tbxLife.Focus()
            Return False
        End If

        ' Only a quantity of exactly zero fails here. Any other value of spinQty passes.
        If Convert.ToDouble(spinQty.Value) = "0" Then
            g.sendError("กรุณากรอกจำนวนทรัพย์สิน [Qty]")
            spinQty.Focus()
            Return False
        End If

        If tbxBuyPrice.Text = "" Then
            g.sendError("กรุณากรอกราคาซื้อสุทธิ [Buy Price]")
            tbxBuyPrice.Focus()
            Return False
        End If

        If tbxCalcPrice.Text = "" Then
            g.sendError("กรุณากรอกราคาที่ใช้คิดค่าเสื่อมราคา [Calc. Price]")
            tbxCalcPrice.Focus()
            Return False
        End If

        If tbxScrapValue.Text = "" Then
            g.sendError("กรุณากรอกราคาซากของทรัพย์สิน [Scrap Value]")
            tbxScrapValue.Focus()
            Return False
        End If

        ' Status indexes 1, 2, 3 and 7 each require a status date before saving.
        If cmbStatus.SelectedIndex = 1 Or cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Or cmbStatus.SelectedIndex = 7 Then
            If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                g.sendError("กรุณากรอกวันเดือนปีประกอบข้อมูลสถานะของทรัพย์สิน (ในกรณีที่ทรัพย์สิน สูญหาย ขาย หรือบริจาค) [Status Date]")
                tbxStDate.Focus()
                Return False
            End If
        ElseIf oldStatus <> "" AndAlso cmbStatus.SelectedIndex = 0 Then
            ' Returning from status "5" to index 0 needs an install date. For example, oldStatus
            ' "5" with an empty tbxInstallDate fails here.
            If oldStatus = "5" AndAlso tbxInstallDate.Text = "" Then
                g.sendError("กรุณากรอกวันเดือนปีที่ติดตั้งเครื่องจักร [Install Date]")
                tbxInstallDate.Focus()
                Return False
            ElseIf oldStatus = "1" Or oldStatus = "2" Or oldStatus = "3" Or oldStatus = "4" Or oldStatus = "7" Then
                g.sendError("ไม่สามารถเปลี่ยนแปลงสถานะจาก สูญหาย ขาย บริจาค หรือหมดอายุ กลับไปเป็นสถานะปกติได้ [Install Date]")
                cmbStatus.SelectedIndex = oldStatus
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' The array is sized to the file length. For example, a 2048-byte file gives ByteImages(2047),
    ''' with indexes 0 to 2047. FileMode.Open throws if imagePath does not name an existing file.
    ''' </summary>
    Private Function getImage() As Byte()

        Dim fs As FileStream
        fs = New FileStream(imagePath, FileMode.Open, FileAccess.Read)
        Dim ByteImages(fs.Length - 1) As Byte
        fs.Read(ByteImages, 0, fs.Length)
        fs.Close()

        Return ByteImages

    End Function

    ''' <summary>
    ''' Every control is filled before calcNetPrice, setDepreCtl and lockControl run, because those
    ''' calls read what was just loaded.
    ''' </summary>
    Private Sub getItemInfo()

        '---- GET CATEGORY -----------------------------------------


        _slct_Type = assetGridView.GetFocusedRowCellValue("ASSET_TYPE").ToString
        ' checkData falls back on these _slct_ values when the lookups look empty or still show
        ' "All".
        _slct_Group = assetGridView.GetFocusedRowCellValue("ASSET_GROUP").ToString
        _slct_Location = assetGridView.GetFocusedRowCellValue("ASSET_LOCATION").ToString

        If _slct_Group.Trim <> "" Then
            tbxAssetGroup.Text = _slct_Group
        Else
            tbxAssetGroup.Text = ""
        End If

        '---- DETAIL TAB ---------------------------------------------
        tbxAssetNo.Text = assetGridView.GetFocusedRowCellValue("ASSET_CODE").ToString.Split(LabelControl2.Text.Trim)(1)
        ' The STATUS text is used directly as the combo index. oldStatus keeps the same text so
        ' checkData can compare the old and new status.
        cmbStatus.SelectedIndex = assetGridView.GetFocusedRowCellValue("STATUS").ToString
        oldStatus = assetGridView.GetFocusedRowCellValue("STATUS").ToString
        tbxModelTH.Text = assetGridView.GetFocusedRowCellValue("MODEL_THA").ToString
        tbxModelEN.Text = assetGridView.GetFocusedRowCellValue("MODEL_ENG").ToString
        tbxBuyDate.Text = assetGridView.GetFocusedRowCellValue("BUY_DATE").ToString
        tbxLife.Text = assetGridView.GetFocusedRowCellValue("LIFE").ToString
        tbxExpireDate.Text = assetGridView.GetFocusedRowCellValue("EXPIRE_DATE").ToString
        tbxReference.Text = assetGridView.GetFocusedRowCellValue("REFERENCE").ToString
        tbxRemark.Text = assetGridView.GetFocusedRowCellValue("REMARK").ToString
        showImage()
        tbxStDate.Text = assetGridView.GetFocusedRowCellValue("STATUS_DATE").ToString
        ' oldSTDate and oldSTDetail keep the status date and detail as they were loaded.
        oldSTDate = assetGridView.GetFocusedRowCellValue("STATUS_DATE").ToString
        memStDetail.Text = assetGridView.GetFocusedRowCellValue("STATUS_DETAIL").ToString
        oldSTDetail = assetGridView.GetFocusedRowCellValue("STATUS_DETAIL").ToString
        tbxInstallDate.Text = assetGridView.GetFocusedRowCellValue("INSTALL_DATE").ToString

        '---- FINANCE TAB --------------------------------------------
        tbxBuyPrice.Text = assetGridView.GetFocusedRowCellValue("BUY_PRICE").ToString
        tbxCalcPrice.Text = assetGridView.GetFocusedRowCellValue("CAL_PRICE").ToString
        tbxScrapValue.Text = assetGridView.GetFocusedRowCellValue("SCRAP_VALUE").ToString
        ' SL maps to position 0, DB to 1 and SYD to 2. Any other code leaves rdoDepreType at its
        ' current position.
        Select Case assetGridView.GetFocusedRowCellValue("DEPRE_TYPE").ToString.Trim
            Case "SL"
                rdoDepreType.SelectedIndex = 0
            Case "DB"
                rdoDepreType.SelectedIndex = 1
            Case "SYD"
                rdoDepreType.SelectedIndex = 2
        End Select
        tbxDepreRate.Text = assetGridView.GetFocusedRowCellValue("DEPRE_RATE").ToString
        ' A DIV_FLAG of "D" selects position 0 and any other value selects 1. SCRAP_FLAG works the
        ' same way, with "IN" selecting position 0.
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

        '--------Check Cancel Group---------
        If assetGridView.GetFocusedRowCellValue("CANCEL_FLAG").ToString = "*" Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
        Else
            btnSave.Enabled = True
            btnDelete.Enabled = True
        End If

        calcNetPrice()
        setDepreCtl()
        lockControl()


    End Sub

    ''' <summary>
    ''' Shows the focused row's IMAGE as a 165 by 96 thumbnail. An empty value clears both imagePath
    ''' and the picture.
    ''' </summary>
    Private Sub showImage()

        If assetGridView.GetFocusedRowCellValue("IMAGE").ToString = "" Then
            imagePath = ""
            imgSample.Image = Nothing
        Else
            ' The bytes are read from the first selected row handle, while the emptiness check
            ' above uses the focused row.
            Dim rowHandles As Integer() = assetGridView.GetSelectedRows()
            Dim rowIndex As Integer
            Dim img() As Byte
            rowIndex = rowHandles(0)

            img = DirectCast(assetGridView.GetRowCellValue(rowIndex, "IMAGE"), Byte())
            ' A zero-length array clears imgSample and imagePath.
            If img.Length > 0 Then
                Dim ms As New MemoryStream(img)
                Dim picimg As Bitmap = New Bitmap(ms)
                ' DrawImage scales the source to Width-1 by Height-1, which is 164 by 95 pixels of
                ' the 165 by 96 bitmap. The local g shadows the class-level g that checkData uses
                ' for sendError.
                Dim preimg As New Bitmap(165, 96)
                Dim g As Graphics = Graphics.FromImage(preimg)
                g.DrawImage(picimg, 0, 0, preimg.Width - 1, preimg.Height - 1)
                ' The drawing surface, the source bitmap and the stream are released after
                ' drawing. Only preimg is kept, through imgSample.
                g.Dispose()
                picimg.Dispose()
                ms.Dispose()
                imgSample.Image = preimg
            Else
                imagePath = ""
                imgSample.Image = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Decides which editors stay editable, based only on whether tbxDepreDate holds a depreciation
    ''' date.
    ''' </summary>
    Private Sub setDepreCtl()

        If tbxDepreDate.Text <> "" Or tbxDepreDate.Text.Length > 0 Then
            ' หลังคำนวณค่าเสื่อมแล้ว สามารถแก้ไขสถานะและเหตุผลของการเปลี่ยนแปลงได้เพียวอย่างเดียว นอกนั้นห้ามแก้ไขใน CTL
            If cmbStatus.SelectedIndex = 1 Or cmbStatus.SelectedIndex = 2 Or cmbStatus.SelectedIndex = 3 Or cmbStatus.SelectedIndex = 7 Then
                tbxStDate.Enabled = False
                memStDetail.Enabled = False
            Else
                tbxStDate.Enabled = True
                memStDetail.Enabled = True
            End If

            ' Once a depreciation date exists, the buy price, calc price, scrap value, buy date,
            ' life and install date cannot be edited.
            tbxBuyPrice.Enabled = False
            tbxCalcPrice.Enabled = False
            tbxScrapValue.Enabled = False
            tbxBuyDate.Enabled = False
            tbxLife.Enabled = False
            tbxInstallDate.Enabled = False

        Else
            ' ก่อนคำนวณ สามารถแก้ไขอะไรก็ได้ 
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
