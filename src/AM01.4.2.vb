' Saves one asset from the form's controls into the database inside a transaction the caller
' passes in. It runs two stored procedures in a fixed order: the item procedure first, then the
' depreciation procedure keyed by the asset code that the item procedure hands back. An existence
' check picks "A" or "U" before each procedure. If the item already exists, the user must confirm
' before anything is written. The method neither commits nor rolls back, so that stays with
' whoever owns the transaction.
Imports System.Data.SqlClient

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both branches build the same item and depreciation parameters, and they differ only in the
    ''' prompt. A "U" save stops with no writes when the user answers No, while an "A" save runs at
    ''' once. The form field assetCode is overwritten with the code the item procedure returns.
    ''' </summary>
    Private Sub saveDataForSQL(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction)
        Dim action As String
        ' The key is the three texts joined with only the middle label trimmed, so group "AB",
        ' label " - " and number "001" give "AB-001". A False result from isExistForSQL means "A",
        ' and any other result means "U".
        If s.isExistForSQL(sqlconnc, transac, "ASSET_ITEM", "ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim() + tbxAssetNo.Text) = False Then
            action = "A"
        Else
            action = "U"
        End If

        If action = "U" Then
            ' Asks whether to overwrite the existing asset. Anything but Yes leaves the method
            ' with nothing written and assetCode unchanged.
            If MessageBox.Show("มีข้อมูลทรัพย์สินเดิมอยู่แล้ว ถ้าต้องการบันทึกข้อมูลทับทรัพย์สินเดิม ให้ตอบ Yes?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = System.Windows.Forms.DialogResult.Yes Then

                Dim itemCmd As SqlCommand = sqlconnc.CreateCommand
                itemCmd.CommandText = "[AM01_SAVE_ITEM_DATA]"
                itemCmd.CommandType = CommandType.StoredProcedure
                ' With SqlClient, a command on a connection that has an open transaction must
                ' carry that transaction, or executing it throws.
                itemCmd.Transaction = transac

                itemCmd.Parameters.AddWithValue("@P_ACTION", action)
                itemCmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim() + tbxAssetNo.Text)
                itemCmd.Parameters.AddWithValue("@P_ASSET_TYPE", lkupType.Text)
                itemCmd.Parameters.AddWithValue("@P_ASSET_GROUP", lkupGroup.Text)
                itemCmd.Parameters.AddWithValue("@P_ASSET_LOCATION", lkupLocation.Text)
                itemCmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
                ' Only an exactly empty box becomes NULL. A box holding only spaces passes the
                ' check and is sent as a trimmed empty string.
                itemCmd.Parameters.AddWithValue("@P_AC_CODE", IIf(tbxACCode.Text = "", DBNull.Value, tbxACCode.Text.Trim()))
                itemCmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", IIf(tbxDepreACCode.Text = "", DBNull.Value, tbxDepreACCode.Text.Trim()))
                itemCmd.Parameters.AddWithValue("@P_AC_CODE_ACC", IIf(tbxAccACCode.Text = "", DBNull.Value, tbxAccACCode.Text.Trim()))
                itemCmd.Parameters.AddWithValue("@P_PURCHASE_CODE", IIf(tbxPurchaseCode.Text = "", DBNull.Value, tbxPurchaseCode.Text.Trim()))
                itemCmd.Parameters.AddWithValue("@P_MODEL_THA", IIf(tbxModelTH.Text = "", DBNull.Value, tbxModelTH.Text.Trim()))
                ' Unlike its Thai counterpart, this text is sent without trimming.
                itemCmd.Parameters.AddWithValue("@P_MODEL_ENG", IIf(tbxModelEN.Text = "", DBNull.Value, tbxModelEN.Text))
                itemCmd.Parameters.AddWithValue("@P_QTY", spinQty.Value)
                ' Thousands separators are removed and the text is left for the server to convert,
                ' so "1,250,000.50" is sent as "1250000.50".
                itemCmd.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
                itemCmd.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))
                ' A blank date is sent as NULL. Any other text goes through dateConvert before
                ' binding.
                If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
                    itemCmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
                Else
                    itemCmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
                End If
                ' Life is sent as raw text, so an empty box is sent as an empty string, not NULL.
                itemCmd.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
                If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
                    itemCmd.Parameters.AddWithValue("@P_EXPIRE_DATE", DBNull.Value)
                Else
                    itemCmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
                End If
                itemCmd.Parameters.AddWithValue("@P_REFERENCE", IIf(tbxReference.Text = "", DBNull.Value, tbxReference.Text.Trim()))
                itemCmd.Parameters.AddWithValue("@P_REMARK", IIf(tbxRemark.Text = "", DBNull.Value, tbxRemark.Text.Trim()))
                ' The image comes from one of three places. A picked file path reads the bytes
                ' through getImage. With no path but a picture on screen, the stored bytes of the
                ' grid row are reused. With no picture at all, NULL is sent.
                If imagePath = "" Then
                    If imgSample.Image Is Nothing Then
                        itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value
                    Else
                        ' Only the first selected grid row is used, and its IMAGE cell must hold a
                        ' byte array for the cast.
                        Dim currentRow As Integer = assetGridView.GetSelectedRows(0)
                        Dim imgbin As Byte() = DirectCast(assetGridView.GetRowCellValue(currentRow, "IMAGE"), Byte())
                        ' The parameter size is set to the exact byte count of the image.
                        itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, imgbin.Length).Value = imgbin
                    End If
                Else
                    Dim imgbin As Byte() = getImage()
                    itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, imgbin.Length).Value = getImage()
                End If
                ' The status is stored as the position of the chosen item, so the third entry is
                ' sent as "2", and no selection gives "-1".
                itemCmd.Parameters.AddWithValue("@P_STATUS", cmbStatus.SelectedIndex.ToString())
                If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                    itemCmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
                Else
                    itemCmd.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
                End If
                itemCmd.Parameters.AddWithValue("@P_STATUS_DETAIL", IIf(memStDetail.Text = "", DBNull.Value, memStDetail.Text.Trim()))
                ' IIf evaluates both arms, so dateConvert runs on the install date text even when
                ' that text is empty. Only the chosen value is bound.
                itemCmd.Parameters.AddWithValue("@P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
                itemCmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)
                itemCmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value)
                itemCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
                ' The procedure returns the final asset code in this output parameter, up to 20
                ' characters.
                itemCmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
                itemCmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output

                itemCmd.ExecuteNonQuery()
                ' The returned code, not the text built from the form, becomes assetCode and keys
                ' the depreciation save below.
                assetCode = CStr(itemCmd.Parameters("@O_ASSET_CODE").Value)

                ' The depreciation row is checked on its own, so an existing item with no
                ' depreciation row still gets "A" here.
                If s.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) = False Then
                    action = "A"
                Else
                    action = "U"
                End If

                Dim depCmd As SqlCommand = sqlconnc.CreateCommand
                depCmd.CommandText = "[AM01_SAVE_DEPRE_DATA]"
                depCmd.CommandType = CommandType.StoredProcedure
                depCmd.Transaction = transac

                depCmd.Parameters.AddWithValue("@P_ACTION", action)
                depCmd.Parameters.AddWithValue("@P_ASSET_CODE", assetCode)
                ' Each radio group sends the Value of its selected item. This relies on every
                ' group having a selection, because SelectedIndex is used directly as an index.
                depCmd.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
                ' The rate and totals are passed as the box text when not empty, and the server
                ' does the conversion.
                depCmd.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
                If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
                    depCmd.Parameters.AddWithValue("@P_DEPRE_DATE", DBNull.Value)
                Else
                    depCmd.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
                End If
                depCmd.Parameters.AddWithValue("@P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
                depCmd.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
                depCmd.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
                depCmd.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
                depCmd.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
                depCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")

                ' Both procedures run in the caller's transaction. Rolling it back undoes the item
                ' save as well as this one.
                depCmd.ExecuteNonQuery()
            End If
        Else
            ' This is the new-asset path. It runs without a prompt and builds the same parameters
            ' as the overwrite path.
            Dim itemCmd As SqlCommand = sqlconnc.CreateCommand
            itemCmd.CommandText = "[AM01_SAVE_ITEM_DATA]"
            itemCmd.CommandType = CommandType.StoredProcedure
            itemCmd.Transaction = transac

            itemCmd.Parameters.AddWithValue("@P_ACTION", action)
            ' The same joined key is used as in the existence check, so group, trimmed label and
            ' number must match it.
            itemCmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim() + tbxAssetNo.Text)
            itemCmd.Parameters.AddWithValue("@P_ASSET_TYPE", lkupType.Text)
            itemCmd.Parameters.AddWithValue("@P_ASSET_GROUP", lkupGroup.Text)
            itemCmd.Parameters.AddWithValue("@P_ASSET_LOCATION", lkupLocation.Text)
            itemCmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
            itemCmd.Parameters.AddWithValue("@P_AC_CODE", IIf(tbxACCode.Text = "", DBNull.Value, tbxACCode.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", IIf(tbxDepreACCode.Text = "", DBNull.Value, tbxDepreACCode.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_AC_CODE_ACC", IIf(tbxAccACCode.Text = "", DBNull.Value, tbxAccACCode.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_PURCHASE_CODE", IIf(tbxPurchaseCode.Text = "", DBNull.Value, tbxPurchaseCode.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_MODEL_THA", IIf(tbxModelTH.Text = "", DBNull.Value, tbxModelTH.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_MODEL_ENG", IIf(tbxModelEN.Text = "", DBNull.Value, tbxModelEN.Text))
            itemCmd.Parameters.AddWithValue("@P_QTY", spinQty.Value)
            itemCmd.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
            itemCmd.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))
            If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
                itemCmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
            Else
                itemCmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
            End If

            ' As on the overwrite path, life is bound as raw text.
            itemCmd.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
            If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
                itemCmd.Parameters.AddWithValue("@P_EXPIRE_DATE", DBNull.Value)
            Else
                itemCmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
            End If

            itemCmd.Parameters.AddWithValue("@P_REFERENCE", IIf(tbxReference.Text = "", DBNull.Value, tbxReference.Text.Trim()))
            itemCmd.Parameters.AddWithValue("@P_REMARK", IIf(tbxRemark.Text = "", DBNull.Value, tbxRemark.Text.Trim()))
            ' The image is chosen the same three ways: a file path, the selected grid row's bytes,
            ' or NULL.
            If imagePath = "" Then
                If imgSample.Image Is Nothing Then
                    itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value
                Else
                    Dim currentRow As Integer = assetGridView.GetSelectedRows(0)
                    Dim imgbin As Byte() = DirectCast(assetGridView.GetRowCellValue(currentRow, "IMAGE"), Byte())
                    itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, imgbin.Length).Value = imgbin
                End If
            Else
                Dim imgbin As Byte() = getImage()
                itemCmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, imgbin.Length).Value = getImage()
            End If
            ' The status is bound as the item index in text, as above.
            itemCmd.Parameters.AddWithValue("@P_STATUS", cmbStatus.SelectedIndex.ToString())
            If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                itemCmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
            Else
                itemCmd.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
            End If
            itemCmd.Parameters.AddWithValue("@P_STATUS_DETAIL", IIf(memStDetail.Text = "", DBNull.Value, memStDetail.Text.Trim()))
            ' IIf evaluates both arms, so dateConvert is called here even for an empty install
            ' date.
            itemCmd.Parameters.AddWithValue("@P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
            itemCmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)
            itemCmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value)
            itemCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
            itemCmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
            itemCmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output

            itemCmd.ExecuteNonQuery()
            ' The code the procedure returns replaces assetCode and keys the depreciation row.
            assetCode = CStr(itemCmd.Parameters("@O_ASSET_CODE").Value)

            ' Even right after an add, a depreciation row may already exist under the returned
            ' code, so the check chooses "A" or "U" again.
            If s.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) = False Then
                action = "A"
            Else
                action = "U"
            End If

            Dim depCmd As SqlCommand = sqlconnc.CreateCommand
            depCmd.CommandText = "[AM01_SAVE_DEPRE_DATA]"
            depCmd.CommandType = CommandType.StoredProcedure
            depCmd.Transaction = transac

            depCmd.Parameters.AddWithValue("@P_ACTION", action)
            depCmd.Parameters.AddWithValue("@P_ASSET_CODE", assetCode)
            ' The selected radio item values are sent for the depreciation type, the division flag
            ' and the scrap flag.
            depCmd.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
            depCmd.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
            If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
                depCmd.Parameters.AddWithValue("@P_DEPRE_DATE", DBNull.Value)
            Else
                depCmd.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
            End If
            depCmd.Parameters.AddWithValue("@P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
            depCmd.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
            depCmd.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
            depCmd.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
            depCmd.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
            depCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")

            ' Both writes stay pending in the transaction until the caller commits or rolls back.
            depCmd.ExecuteNonQuery()
        End If

    End Sub

End Class
