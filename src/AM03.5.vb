' Edits one year of an asset's monthly depreciation history held in depreHistTable, keeping the
' form's text boxes and the table rows in step. When the January box loses focus with text in it,
' calAllDepre checks that year's twelve monthly entries against the depreciable value. It then
' either restores the stored figures or writes the new ones back, and carries the year-end balance
' forward into every later year. lockDepre disables the month boxes before the purchase month in
' the purchase year, or after the latest depreciated month in the latest year. enableDepreHistory
' re-enables and blanks all twelve boxes. The year being edited comes from the focused row of
' GridView1.
Imports System.Data.OleDb
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevExpress.XtraGrid.Views.Base


Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recalculates the focused year from the twelve month boxes and accepts or rejects the entries
    ''' against the depreciable base. It then refreshes the accumulated and remaining value boxes.
    ''' Every month box, tbxScrapValue and tbxNetCalcPrice must hold text that CDec can parse. The
    ''' focused DEPRE_YEAR must also exist in depreHistTable: otherwise chkIndexValueA stays -1, and
    ''' indexing Rows(-1) throws.
    ''' </summary>
    Private Sub calAllDepre(ByVal textBox As DevExpress.XtraEditors.TextEdit)
        'Needed var and Column for Calculate Depreciation detail
        Dim AccuOld As Decimal = 0.0 'account for Old Depreciated Value in DATABASE only
        Dim chkIndexValueA As Integer = -1 'store Index Number that equal currentSelectYear
        Dim afterCalDepre As Decimal 'total Depreciation value
        Dim salvageValue As Decimal
        Dim scrapFlagValue As String
        Dim buyPrice As Decimal

        ' Splits the history in two. The ALL_DEPRE of every other year is summed into AccuOld, and
        ' the index of the focused year's row is remembered. If the year appears twice, the later
        ' row's index is the one kept.
        For index = 0 To depreHistTable.Rows.Count - 1
            If depreHistTable.Rows(index)("DEPRE_YEAR").ToString <> GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString Then
                AccuOld = AccuOld + CDec(depreHistTable.Rows(index)("ALL_DEPRE").ToString)
            Else
                chkIndexValueA = index
            End If
        Next


        'Calculate underwrite Depreciation
        Dim UnderCalAFterUnwrite As Decimal = CDec(tbxJanDepre.Text) + CDec(tbxFebDepre.Text) + CDec(tbxMarDepre.Text) + CDec(tbxAprDepre.Text) + CDec(tbxMayDepre.Text) + CDec(tbxJunDepre.Text) + CDec(tbxJulDepre.Text) + CDec(tbxAugDepre.Text) + CDec(tbxSepDepre.Text) + CDec(tbxOctDepre.Text) + CDec(tbxNovDepre.Text) + CDec(tbxDecDepre.Text)
        ' This is the combined total if the entries are accepted. The year's sum is rounded to two
        ' places through its N2 string before adding. Example: other years 8,500.00 plus 50.00 a
        ' month (600.00) gives 9,100.00.
        afterCalDepre = CDbl(AccuOld) + CDbl(UnderCalAFterUnwrite.ToString("N2"))

        salvageValue = CDec(tbxScrapValue.Text)
        ' The Value of the selected radio item decides whether the scrap value is taken out of the
        ' depreciable base.
        scrapFlagValue = rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value.ToString()
        buyPrice = CDec(tbxNetCalcPrice.Text)
        Dim nonSalvageValue As Decimal = 0.0
        Dim nonSalvagePrice As Decimal = 0.0

        'buyPrice <=> salvageValue

        If scrapFlagValue = "IN" Then
            nonSalvageValue = salvageValue
            ' With "IN", the base is the price minus the scrap value. A price of 10,000 with scrap
            ' 1,000 gives 9,000, so total depreciation cannot go past the point where only the
            ' scrap value remains.
            nonSalvagePrice = buyPrice - salvageValue
        Else
            ' With any other flag, the whole price is depreciable and the scrap value plays no
            ' part.
            nonSalvageValue = 0
            nonSalvagePrice = buyPrice
        End If

        'เอา Value ของเก่า(ที่เป็น Premeter ใน SQL)pump เข้า textbox
        tbxAccDepreValue.Text = depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE").ToString

        ' Continuing the example, 9,100 exceeds the 9,000 base, so the entries are rejected. A
        ' total exactly equal to the base is accepted.
        If afterCalDepre > nonSalvagePrice Then
            ' The message says the entered depreciation would push total depreciation above the
            ' value used for depreciation. The boxes are then refilled from the stored row, so the
            ' table is not changed by a rejected entry.
            sendError("ค่าเสื่อมราคาที่กรอกมีผลทำให้ค่าเสื่อมราคารวมทั้งหมด มีค่ามากกว่ามูลค่าของทรัพย์สินที่ใช้คิดค่าเสื่อม")

            tbxJanDepre.Text = depreHistTable.Rows(chkIndexValueA)("JAN_DEPRE").ToString
            tbxFebDepre.Text = depreHistTable.Rows(chkIndexValueA)("FEB_DEPRE").ToString
            tbxMarDepre.Text = depreHistTable.Rows(chkIndexValueA)("MAR_DEPRE").ToString
            tbxAprDepre.Text = depreHistTable.Rows(chkIndexValueA)("APR_DEPRE").ToString
            tbxMayDepre.Text = depreHistTable.Rows(chkIndexValueA)("MAY_DEPRE").ToString
            tbxJunDepre.Text = depreHistTable.Rows(chkIndexValueA)("JUN_DEPRE").ToString
            tbxJulDepre.Text = depreHistTable.Rows(chkIndexValueA)("JUL_DEPRE").ToString
            tbxAugDepre.Text = depreHistTable.Rows(chkIndexValueA)("AUG_DEPRE").ToString
            tbxSepDepre.Text = depreHistTable.Rows(chkIndexValueA)("SEP_DEPRE").ToString
            tbxOctDepre.Text = depreHistTable.Rows(chkIndexValueA)("OCT_DEPRE").ToString
            tbxNovDepre.Text = depreHistTable.Rows(chkIndexValueA)("NOV_DEPRE").ToString
            tbxDecDepre.Text = depreHistTable.Rows(chkIndexValueA)("DEC_DEPRE").ToString
            tbxAllDepre.Text = depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE").ToString
            tbxBOYAMT.Text = depreHistTable.Rows(chkIndexValueA)("BOY_AMOUNT").ToString
            tbxEOYAMT.Text = depreHistTable.Rows(chkIndexValueA)("EOY_AMOUNT").ToString
            tbxAllDepre.Text = depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE").ToString
        Else
            ' On acceptance, the month texts are stored as typed. ALL_DEPRE is rebuilt from the
            ' same twelve boxes and stored as an N2-formatted string.
            depreHistTable.Rows(chkIndexValueA)("JAN_DEPRE") = tbxJanDepre.Text
            depreHistTable.Rows(chkIndexValueA)("FEB_DEPRE") = tbxFebDepre.Text
            depreHistTable.Rows(chkIndexValueA)("MAR_DEPRE") = tbxMarDepre.Text
            depreHistTable.Rows(chkIndexValueA)("APR_DEPRE") = tbxAprDepre.Text
            depreHistTable.Rows(chkIndexValueA)("MAY_DEPRE") = tbxMayDepre.Text
            depreHistTable.Rows(chkIndexValueA)("JUN_DEPRE") = tbxJunDepre.Text
            depreHistTable.Rows(chkIndexValueA)("JUL_DEPRE") = tbxJulDepre.Text
            depreHistTable.Rows(chkIndexValueA)("AUG_DEPRE") = tbxAugDepre.Text
            depreHistTable.Rows(chkIndexValueA)("SEP_DEPRE") = tbxSepDepre.Text
            depreHistTable.Rows(chkIndexValueA)("OCT_DEPRE") = tbxOctDepre.Text
            depreHistTable.Rows(chkIndexValueA)("NOV_DEPRE") = tbxNovDepre.Text
            depreHistTable.Rows(chkIndexValueA)("DEC_DEPRE") = tbxDecDepre.Text
            depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE") = (CDec(tbxJanDepre.Text) + CDec(tbxFebDepre.Text) + CDec(tbxMarDepre.Text) + CDec(tbxAprDepre.Text) + CDec(tbxMayDepre.Text) + CDec(tbxJunDepre.Text) + CDec(tbxJulDepre.Text) + CDec(tbxAugDepre.Text) + CDec(tbxSepDepre.Text) + _
                                                    CDec(tbxOctDepre.Text) + CDec(tbxNovDepre.Text) + CDec(tbxDecDepre.Text)).ToString("N2")

            ' The purchase year is the third "/"-separated part of tbxBuyDate. In that year the
            ' opening value comes from tbxCalcPrice with commas removed, not from the row's
            ' BOY_AMOUNT.
            If Me.GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString = tbxBuyDate.Text.Trim.Split("/"c)(2) Then
                depreHistTable.Rows(chkIndexValueA)("EOY_AMOUNT") = CDec(tbxCalcPrice.Text.Trim.Replace(",", "")) - CDec(depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE"))
            Else
                ' Any other year closes at its own opening balance minus that year's depreciation.
                depreHistTable.Rows(chkIndexValueA)("EOY_AMOUNT") = CDec(depreHistTable.Rows(chkIndexValueA)("BOY_AMOUNT").ToString) - CDec(depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE"))
            End If

            tbxAllDepre.Text = depreHistTable.Rows(chkIndexValueA)("ALL_DEPRE").ToString
        End If

        ' This line runs in both branches. After a rejection it shows the unchanged stored closing
        ' amount.
        tbxEOYAMT.Text = depreHistTable.Rows(chkIndexValueA)("EOY_AMOUNT").ToString


        ' Carries the change forward. Every later year, taken in ascending order, is re-based so
        ' that it opens at the previous year's closing amount.
        Dim DrtoFix() As DataRow = depreHistTable.Select("DEPRE_YEAR > '" & CInt(depreHistTable.Rows(chkIndexValueA)("DEPRE_YEAR").ToString).ToString & "'", "DEPRE_YEAR ASC")
        If DrtoFix.Length > 0 Then
            ' Example: the focused year closes at 800. A next year with ALL_DEPRE 100 becomes BOY
            ' 800 and EOY 700, and the year after that opens at 700.
            Dim nextBOY_AMOUNT As Decimal = CDec(depreHistTable.Rows(chkIndexValueA)("EOY_AMOUNT").ToString)
            For i As Integer = 0 To DrtoFix.Length - 1
                ' Each later year is looked up again by exact DEPRE_YEAR. A year that matches more
                ' than one row is skipped and leaves the running balance unchanged.
                Dim Dr2 As DataRow() = depreHistTable.Select("DEPRE_YEAR = '" & DrtoFix(i)("DEPRE_YEAR").ToString & "'", "")
                If (Dr2.Length = 1) Then
                    Dr2(0)("BOY_AMOUNT") = nextBOY_AMOUNT
                    Dr2(0)("EOY_AMOUNT") = nextBOY_AMOUNT - CDec(Dr2(0)("ALL_DEPRE"))
                    nextBOY_AMOUNT = nextBOY_AMOUNT - CDec(Dr2(0)("ALL_DEPRE"))
                End If
            Next
        End If

        Dim sumAccuDepre As Decimal = 0.0

        ' Accumulated depreciation is re-summed over every row, including the focused year. This
        ' replaces the single-year figure written to tbxAccDepreValue earlier in the method.
        For Each r As DataRow In depreHistTable.Rows
            sumAccuDepre = sumAccuDepre + CDec(r("ALL_DEPRE"))
        Next
        tbxAccDepreValue.Text = sumAccuDepre.ToString("#,##0.00")

        ' The remaining value is the net price minus the accumulated total, which is parsed back
        ' from the formatted text just written.
        tbxAssetLeftValue.Text = (CDec(tbxNetCalcPrice.Text) - CDec(tbxAccDepreValue.Text)).ToString("#,##0.00")

    End Sub

    ''' <summary>
    ''' Disables the month boxes that fall outside the depreciable window of the focused year. The
    ''' first two branches only disable and never re-enable. Boxes disabled by an earlier call
    ''' therefore stay disabled until the final branch or enableDepreHistory enables them again.
    ''' </summary>
    Private Sub lockDepre()
        ' The purchase date goes through dateConvert and is then parsed with en-US rules. Its
        ' month and year are zero-padded to two and four digits so they can be compared as strings
        ' with the grid values.
        Dim buyDate As String = dateConvert(tbxBuyDate.Text)
        Dim former As DateTime = Convert.ToDateTime(buyDate, New CultureInfo("en-US"))
        Dim month As String = former.Month.ToString().PadLeft(2, "0"c)
        Dim year As String = former.Year.ToString().PadLeft(4, "0"c)
        Dim depreYearLast As String
        Dim depreYear As String
        Dim depreMonth As String
        Dim depreMonthLast As String
        ' Nothing changes unless the grid has rows and exactly one of them is selected.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then

            depreYear = GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString
            ' LATEST_DEPRE_YEAR and LATEST_DEPRE_MONTH are padded the same way as the purchase
            ' date, but DEPRE_YEAR is compared as it stands.
            depreYearLast = GridView1.GetFocusedRowCellValue("LATEST_DEPRE_YEAR").ToString.PadLeft(4, "0"c)
            depreMonthLast = GridView1.GetFocusedRowCellValue("LATEST_DEPRE_MONTH").ToString.PadLeft(2, "0"c)


            ' In the purchase year, months before the purchase month are closed: month 04 disables
            ' Jan to Mar, and 01 disables none. This test runs first, so if the purchase year is
            ' also the latest year, the latest-month rule is not applied.
            If depreYear = year Then
                depreMonth = month
                If depreMonth = "01" Then
                ElseIf depreMonth = "02" Then
                    tbxJanDepre.Enabled = False
                ElseIf depreMonth = "03" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                ElseIf depreMonth = "04" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                ElseIf depreMonth = "05" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                ElseIf depreMonth = "06" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                ElseIf depreMonth = "07" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                ElseIf depreMonth = "08" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                ElseIf depreMonth = "09" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                ElseIf depreMonth = "10" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                ElseIf depreMonth = "11" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                ElseIf depreMonth = "12" Then
                    tbxJanDepre.Enabled = False
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                End If

            ElseIf depreYear = depreYearLast Then
                ' In the latest depreciated year, months after LATEST_DEPRE_MONTH are closed: 09
                ' disables Oct to Dec, and 12 disables none.
                depreMonth = depreMonthLast
                If depreMonth = "01" Then
                    tbxFebDepre.Enabled = False
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False

                ElseIf depreMonth = "02" Then
                    tbxMarDepre.Enabled = False
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False

                ElseIf depreMonth = "03" Then
                    tbxAprDepre.Enabled = False
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False

                ElseIf depreMonth = "04" Then
                    tbxMayDepre.Enabled = False
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "05" Then
                    tbxJunDepre.Enabled = False
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "06" Then
                    tbxJulDepre.Enabled = False
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "07" Then
                    tbxAugDepre.Enabled = False
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "08" Then
                    tbxSepDepre.Enabled = False
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "09" Then
                    tbxOctDepre.Enabled = False
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "10" Then
                    tbxNovDepre.Enabled = False
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "11" Then
                    tbxDecDepre.Enabled = False
                ElseIf depreMonth = "12" Then

                End If

            Else
                ' Any year between the purchase year and the latest year has all twelve months
                ' open.
                tbxJanDepre.Enabled = True
                tbxFebDepre.Enabled = True
                tbxMarDepre.Enabled = True
                tbxAprDepre.Enabled = True
                tbxMayDepre.Enabled = True
                tbxJunDepre.Enabled = True
                tbxJulDepre.Enabled = True
                tbxAugDepre.Enabled = True
                tbxSepDepre.Enabled = True
                tbxOctDepre.Enabled = True
                tbxNovDepre.Enabled = True
                tbxDecDepre.Enabled = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' Puts all twelve month boxes back into an editable, empty state and clears the year's opening
    ''' and closing amounts. Blank month boxes cannot pass through CDec in calAllDepre, so they need
    ''' numbers before it runs again.
    ''' </summary>
    Private Sub enableDepreHistory()
        tbxJanDepre.Enabled = True
        tbxFebDepre.Enabled = True
        tbxMarDepre.Enabled = True
        tbxAprDepre.Enabled = True
        tbxMayDepre.Enabled = True
        tbxJunDepre.Enabled = True
        tbxJulDepre.Enabled = True
        tbxAugDepre.Enabled = True
        tbxSepDepre.Enabled = True
        tbxOctDepre.Enabled = True
        tbxNovDepre.Enabled = True
        tbxDecDepre.Enabled = True

        tbxJanDepre.Text = ""
        tbxFebDepre.Text = ""
        tbxMarDepre.Text = ""
        tbxAprDepre.Text = ""
        tbxMayDepre.Text = ""
        tbxJunDepre.Text = ""
        tbxJulDepre.Text = ""
        tbxAugDepre.Text = ""
        tbxSepDepre.Text = ""
        tbxOctDepre.Text = ""
        tbxNovDepre.Text = ""
        tbxDecDepre.Text = ""
        tbxEOYAMT.Text = ""
        tbxBOYAMT.Text = ""
    End Sub

    ''' <summary>
    ''' Only the January box triggers a recalculation here, and only its own text is checked for
    ''' blankness. The other eleven boxes still go through CDec inside calAllDepre.
    ''' </summary>
    Private Sub tbxJanDepre_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbxJanDepre.Leave
        If tbxJanDepre.Text.Trim <> "" Then
            calAllDepre(tbxJanDepre)
        End If
    End Sub


End Class
