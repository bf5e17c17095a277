' Saves the asset entered on the form as one item row and one depreciation row through two stored
' procedures, using the caller's connection and transaction. The asset code is built from three
' controls and checked first. An existing code makes the save an update, which the user must
' confirm; a new code is inserted without asking. The item procedure returns the final asset code,
' and that returned code, not the typed one, keys the depreciation save. The caller commits or
' rolls back, and exceptions from either procedure pass straight out.
Imports System.Data.SqlClient

Partial Public Class AM01
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both commands are enlisted in transac, so the caller must open the connection and begin the
    ''' transaction before calling. The item and depreciation rows stay together only if the caller
    ''' commits or rolls back both as one unit.
    ''' </summary>
    Private Sub saveDataForSQL(ByVal sqlconnc As SqlConnection, ByVal transac As SqlTransaction)
        'Save Asset information
        Dim action As String
        Dim sqlcmd As SqlCommand
        Dim sqlDepreCmd As SqlCommand
        ' The code joins the group text, the trimmed middle label and the asset number. Only the
        ' label is trimmed, so group "AB", label " - " and number "001" give "AB-001". A False
        ' result from the check selects action "A"; anything else selects "U".
        If s.isExistForSQL(sqlconnc, transac, "ASSET_ITEM", "ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim + tbxAssetNo.Text) = False Then
            action = "A"
        Else
            action = "U"
        End If
        If action = "U" Then
            ' Answering No skips every command, so the method returns normally with nothing
            ' written and the assetCode field left unchanged.
            If MessageBox.Show("มีข้อมูลทรัพย์สินเดิมอยู่แล้ว ถ้าต้องการบันทึกข้อมูลทับทรัพย์สินเดิม ให้ตอบ Yes?", "Confirm Action", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                sqlcmd = sqlconnc.CreateCommand
                sqlcmd.CommandText = "[AM01_SAVE_ITEM_DATA]"
                sqlcmd.CommandType = CommandType.StoredProcedure
                sqlcmd.Transaction = transac
                sqlcmd.Parameters.AddWithValue("@P_ACTION", action)
                sqlcmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim + tbxAssetNo.Text)
                sqlcmd.Parameters.AddWithValue("@P_ASSET_TYPE", lkupType.Text)
                sqlcmd.Parameters.AddWithValue("@P_ASSET_GROUP", lkupGroup.Text)
                sqlcmd.Parameters.AddWithValue("@P_ASSET_LOCATION", lkupLocation.Text)
                sqlcmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
                ' Only exactly empty text becomes DBNull. Text made of spaces passes the test and
                ' is sent trimmed, as an empty string. The English model below is sent untrimmed.
                sqlcmd.Parameters.AddWithValue("@P_AC_CODE", IIf(tbxACCode.Text = "", DBNull.Value, tbxACCode.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", IIf(tbxDepreACCode.Text = "", DBNull.Value, tbxDepreACCode.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_AC_CODE_ACC", IIf(tbxAccACCode.Text = "", DBNull.Value, tbxAccACCode.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_PURCHASE_CODE", IIf(tbxPurchaseCode.Text = "", DBNull.Value, tbxPurchaseCode.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_MODEL_THA", IIf(tbxModelTH.Text = "", DBNull.Value, tbxModelTH.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_MODEL_ENG", IIf(tbxModelEN.Text = "", DBNull.Value, tbxModelEN.Text))
                sqlcmd.Parameters.AddWithValue("@P_QTY", spinQty.Value)
                ' Thousands separators are removed and the price is sent as text, so
                ' "1,250,000.50" goes as "1250000.50". An empty box sends an empty string rather
                ' than DBNull, and so does the life field below.
                sqlcmd.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
                sqlcmd.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))
                If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
                    sqlcmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
                Else
                    ' g.dateConvert runs only when the box has text; an empty box sends DBNull.
                    ' The same pattern is used for the expire, status and depreciation dates.
                    sqlcmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
                End If
                sqlcmd.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
                If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
                    sqlcmd.Parameters.AddWithValue("@P_EXPIRE_DATE", DBNull.Value)
                Else
                    sqlcmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
                End If
                sqlcmd.Parameters.AddWithValue("@P_REFERENCE", IIf(tbxReference.Text = "", DBNull.Value, tbxReference.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_REMARK", IIf(tbxRemark.Text = "", DBNull.Value, tbxRemark.Text.Trim))
                ' With no new image path, the existing picture is reused. If the picture box is
                ' empty, the parameter is a typed null. Otherwise the bytes come from the IMAGE
                ' column of the first selected grid row, so that row must be the asset being
                ' saved.
                If imagePath = "" Then
                    If imgSample.Image Is Nothing Then
                        sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value
                    Else
                        Dim selectRows As Integer = assetGridView.GetSelectedRows(0)
                        Dim image() As Byte = assetGridView.GetRowCellValue(selectRows, "IMAGE")
                        sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, image.Length).Value = image
                    End If
                Else
                    ' A new image path means getImage supplies the bytes. The parameter size comes
                    ' from the first call and the value from a second call, so both calls must
                    ' return the same content.
                    Dim image() As Byte = getImage()
                    sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, image.Length).Value = getImage()
                End If
                ' The status is the combo's zero-based position as text, so the third entry is
                ' sent as "2" and no selection as "-1".
                sqlcmd.Parameters.AddWithValue("@P_STATUS", cmbStatus.SelectedIndex.ToString)
                If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                    sqlcmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
                Else
                    sqlcmd.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
                End If
                sqlcmd.Parameters.AddWithValue("@P_STATUS_DETAIL", IIf(memStDetail.Text = "", DBNull.Value, memStDetail.Text.Trim))
                sqlcmd.Parameters.AddWithValue("@P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
                ' Cancel flag, old asset code and responsible user are always sent as null from
                ' this form, and the user ID is fixed to "Admin".
                sqlcmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)
                sqlcmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value)
                sqlcmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
                ' The procedure fills this 20-character output with the asset code it saved. It is
                ' read back into the assetCode field right after execution.
                sqlcmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
                sqlcmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output
                sqlcmd.ExecuteNonQuery()
                assetCode = sqlcmd.Parameters("@O_ASSET_CODE").Value
                ' The depreciation action is decided separately, from the code the procedure
                ' returned. An updated item can therefore still get an inserted depreciation row
                ' when none exists yet.
                If s.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) = False Then
                    action = "A"
                Else
                    action = "U"
                End If
                sqlDepreCmd = sqlconnc.CreateCommand
                sqlDepreCmd.CommandText = "[AM01_SAVE_DEPRE_DATA]"
                sqlDepreCmd.CommandType = CommandType.StoredProcedure
                sqlDepreCmd.Transaction = transac
                sqlDepreCmd.Parameters.AddWithValue("@P_ACTION", action)
                sqlDepreCmd.Parameters.AddWithValue("@P_ASSET_CODE", assetCode)
                ' Each of the three radio groups must have an item selected, because SelectedIndex
                ' indexes the Items list directly. The item's Value, not its caption, is what is
                ' sent.
                sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
                ' Rate, accumulated total and scrap value go as the raw box text, with no comma
                ' stripping as done for the prices above. Only an empty box becomes DBNull.
                sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
                If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
                    sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_DATE", DBNull.Value)
                Else
                    sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
                End If
                sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
                sqlDepreCmd.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
                sqlDepreCmd.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
                sqlDepreCmd.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
                sqlDepreCmd.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
                sqlDepreCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
                ' The depreciation procedure runs in the same transaction right after the item
                ' procedure. If it fails, the caller must roll back the item change as well.
                sqlDepreCmd.ExecuteNonQuery()
            End If
        Else
            'insert to database
            sqlcmd = sqlconnc.CreateCommand
            ' A new code reaches here with action "A" and no confirmation. The parameters mirror
            ' the update branch one for one, so a change to either list must be made in both.
            sqlcmd.CommandText = "[AM01_SAVE_ITEM_DATA]"
            sqlcmd.CommandType = CommandType.StoredProcedure
            sqlcmd.Transaction = transac
            sqlcmd.Parameters.AddWithValue("@P_ACTION", action)
            sqlcmd.Parameters.AddWithValue("@P_ASSET_CODE", tbxAssetGroup.Text + LabelControl2.Text.Trim + tbxAssetNo.Text)
            sqlcmd.Parameters.AddWithValue("@P_ASSET_TYPE", lkupType.Text)
            sqlcmd.Parameters.AddWithValue("@P_ASSET_GROUP", lkupGroup.Text)
            sqlcmd.Parameters.AddWithValue("@P_ASSET_LOCATION", lkupLocation.Text)
            sqlcmd.Parameters.AddWithValue("@P_RESP_USER_ID", DBNull.Value)
            sqlcmd.Parameters.AddWithValue("@P_AC_CODE", IIf(tbxACCode.Text = "", DBNull.Value, tbxACCode.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_AC_CODE_DEPRE", IIf(tbxDepreACCode.Text = "", DBNull.Value, tbxDepreACCode.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_AC_CODE_ACC", IIf(tbxAccACCode.Text = "", DBNull.Value, tbxAccACCode.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_PURCHASE_CODE", IIf(tbxPurchaseCode.Text = "", DBNull.Value, tbxPurchaseCode.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_MODEL_THA", IIf(tbxModelTH.Text = "", DBNull.Value, tbxModelTH.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_MODEL_ENG", IIf(tbxModelEN.Text = "", DBNull.Value, tbxModelEN.Text))
            sqlcmd.Parameters.AddWithValue("@P_QTY", spinQty.Value)
            sqlcmd.Parameters.AddWithValue("@P_BUY_PRICE", tbxBuyPrice.Text.Replace(",", ""))
            sqlcmd.Parameters.AddWithValue("@P_CAL_PRICE", tbxCalcPrice.Text.Replace(",", ""))
            If tbxBuyDate.Text = "" Or tbxBuyDate.Text.Length = 0 Then
                sqlcmd.Parameters.AddWithValue("@P_BUY_DATE", DBNull.Value)
            Else
                sqlcmd.Parameters.AddWithValue("@P_BUY_DATE", g.dateConvert(tbxBuyDate.Text))
            End If
            sqlcmd.Parameters.AddWithValue("@P_LIFE", tbxLife.Text)
            If tbxExpireDate.Text = "" Or tbxExpireDate.Text.Length = 0 Then
                sqlcmd.Parameters.AddWithValue("@P_EXPIRE_DATE", DBNull.Value)
            Else
                sqlcmd.Parameters.AddWithValue("@P_EXPIRE_DATE", g.dateConvert(tbxExpireDate.Text))
            End If
            sqlcmd.Parameters.AddWithValue("@P_REFERENCE", IIf(tbxReference.Text = "", DBNull.Value, tbxReference.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_REMARK", IIf(tbxRemark.Text = "", DBNull.Value, tbxRemark.Text.Trim))
            If imagePath = "" Then
                If imgSample.Image Is Nothing Then
                    sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image).Value = DBNull.Value
                Else
                    Dim selectRows As Integer = assetGridView.GetSelectedRows(0)
                    Dim image() As Byte = assetGridView.GetRowCellValue(selectRows, "IMAGE")
                    sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, image.Length).Value = image
                End If
            Else
                Dim image() As Byte = getImage()
                sqlcmd.Parameters.Add("@P_IMAGE", SqlDbType.Image, image.Length).Value = getImage()
            End If
            sqlcmd.Parameters.AddWithValue("@P_STATUS", cmbStatus.SelectedIndex.ToString)
            If tbxStDate.Text = "" Or tbxStDate.Text.Length = 0 Then
                sqlcmd.Parameters.AddWithValue("@P_STATUS_DATE", DBNull.Value)
            Else
                sqlcmd.Parameters.AddWithValue("@P_STATUS_DATE", g.dateConvert(tbxStDate.Text))
            End If
            sqlcmd.Parameters.AddWithValue("@P_STATUS_DETAIL", IIf(memStDetail.Text = "", DBNull.Value, memStDetail.Text.Trim))
            sqlcmd.Parameters.AddWithValue("@P_INSTALL_DATE", IIf(tbxInstallDate.Text = "", DBNull.Value, g.dateConvert(tbxInstallDate.Text)))
            sqlcmd.Parameters.AddWithValue("@P_CANCEL_FLAG", DBNull.Value)
            sqlcmd.Parameters.AddWithValue("@P_OLD_ASSET_CODE", DBNull.Value)
            sqlcmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
            sqlcmd.Parameters.Add("@O_ASSET_CODE", SqlDbType.VarChar, 20)
            sqlcmd.Parameters("@O_ASSET_CODE").Direction = ParameterDirection.Output
            sqlcmd.ExecuteNonQuery()
            ' The returned code is stored before the depreciation check, which uses it rather than
            ' the typed code. A procedure that assigns a different code therefore still links both
            ' rows.
            assetCode = sqlcmd.Parameters("@O_ASSET_CODE").Value
            If s.isExistForSQL(sqlconnc, transac, "ASSET_DEPRE_INFO", "ASSET_CODE", assetCode) = False Then
                action = "A"
            Else
                action = "U"
            End If
            'Save Depreciation information
            sqlDepreCmd = sqlconnc.CreateCommand
            sqlDepreCmd.CommandText = "[AM01_SAVE_DEPRE_DATA]"
            sqlDepreCmd.CommandType = CommandType.StoredProcedure
            sqlDepreCmd.Transaction = transac
            sqlDepreCmd.Parameters.AddWithValue("@P_ACTION", action)
            ' The depreciation row is keyed by the same returned assetCode as the item row. With
            ' no row found under that code the action above is "A"; an existing row is updated
            ' instead.
            sqlDepreCmd.Parameters.AddWithValue("@P_ASSET_CODE", assetCode)
            sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_TYPE", rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value)
            sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_RATE", IIf(tbxDepreRate.Text = "", DBNull.Value, tbxDepreRate.Text))
            If tbxDepreDate.Text = "" Or tbxDepreDate.Text.Length = 0 Then
                sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_DATE", DBNull.Value)
            Else
                sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_DATE", g.dateConvert(tbxDepreDate.Text))
            End If
            sqlDepreCmd.Parameters.AddWithValue("@P_DEPRE_TOTAL", IIf(tbxAccDepre.Text = "", DBNull.Value, tbxAccDepre.Text))
            sqlDepreCmd.Parameters.AddWithValue("@P_DIV_FLAG", rdoClacFlag.Properties.Items(rdoClacFlag.SelectedIndex).Value)
            sqlDepreCmd.Parameters.AddWithValue("@P_SCRAP_VALUE", IIf(tbxScrapValue.Text = "", DBNull.Value, tbxScrapValue.Text))
            sqlDepreCmd.Parameters.AddWithValue("@P_SCRAP_FLAG", rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value)
            sqlDepreCmd.Parameters.AddWithValue("@P_TRANS_FLAG", DBNull.Value)
            sqlDepreCmd.Parameters.AddWithValue("@P_USER_ID", "Admin")
            ' After this call both rows are written but not committed; whether they persist
            ' depends on the caller's transaction.
            sqlDepreCmd.ExecuteNonQuery()
        End If
    End Sub
End Class
