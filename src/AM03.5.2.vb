' Lets a user edit one year's monthly depreciation for an asset on the AM03 form, keeping the
' stored history consistent with what is typed. When a month box from January to August loses
' focus with text in it, calAllDepre sums the twelve month boxes and checks the resulting
' all-years total against the depreciable base. It then either restores the boxes from the stored
' row or writes them into depreHistTable and carries the end-of-year balance forward into every
' later year. lockDepre decides which month boxes may be edited for the focused year, using the
' buy date and the latest depreciation month, and enableDepreHistory resets all twelve boxes to
' enabled and empty. These routines share state through depreHistTable, GridView1's focused
' DEPRE_YEAR and the form's text boxes.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class AM03
    Inherits Form

#Region "Function"

    ''' <summary>
    ''' Sums all twelve month boxes every time, not just the one that lost focus, and never reads
    ''' the textBox argument. Each month box must therefore hold text that CDec can convert. The
    ''' method finishes by refreshing the accumulated depreciation and remaining value boxes from
    ''' the whole table.
    ''' </summary>
    Private Sub calAllDepre(ByVal textBox As TextEdit)

        Dim befAllDepre As Decimal = 0
        Dim allDepre As Decimal
        ' Stays -1 until a row with the focused DEPRE_YEAR is found, and every later access
        ' indexes with it, so the focused year must exist in depreHistTable. If two rows share
        ' that year, the last one found is used.
        Dim rowIndex As Integer = -1
        For a As Integer = 0 To depreHistTable.Rows.Count - 1
            ' Years are compared as strings, so the stored DEPRE_YEAR and the grid's value must be
            ' written the same way to match.
            If depreHistTable.Rows(a)("DEPRE_YEAR").ToString() <> GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString Then
                befAllDepre = befAllDepre + CDec(depreHistTable.Rows(a)("ALL_DEPRE").ToString())
            Else
                rowIndex = a
            End If
        Next
        ' Keeps the other-years total before befAllDepre is reused for the grand total.
        Dim pureBefDepre As Double = befAllDepre
        ' Uses the values as typed, not the stored row, so the check below judges the edit before
        ' it is saved.
        allDepre = CDec(tbxJanDepre.Text) + CDec(tbxFebDepre.Text) + CDec(tbxMarDepre.Text) + _
                   CDec(tbxAprDepre.Text) + CDec(tbxMayDepre.Text) + CDec(tbxJunDepre.Text) + _
                   CDec(tbxJulDepre.Text) + CDec(tbxAugDepre.Text) + CDec(tbxSepDepre.Text) + _
                   CDec(tbxOctDepre.Text) + CDec(tbxNovDepre.Text) + CDec(tbxDecDepre.Text)

        ' This year's sum is rounded to two places through its N2 string before being added. For
        ' example, other years totalling 8,000 plus twelve months of 250 give 8,000 + 3,000 =
        ' 11,000.
        befAllDepre = pureBefDepre + CDbl(allDepre.ToString("N2"))

        Dim scrapValue As Decimal
        Dim scrapFlag As String
        Dim netCalVal As Decimal
        scrapValue = CDec(tbxScrapValue.Text)
        ' Takes the Value of the selected radio item. Only "IN" deducts the scrap value from the
        ' depreciable base.
        scrapFlag = rdoScrapFlag.Properties.Items(rdoScrapFlag.SelectedIndex).Value.ToString()
        netCalVal = CDec(tbxNetCalcPrice.Text)

        Dim calVal4Scrap As Decimal = 0
        Dim calVal4Depre As Decimal = 0
        ' For example, a net calculation price of 10,000 with scrap 1,000 gives a base of 9,000
        ' under "IN" and 10,000 otherwise.
        If scrapFlag = "IN" Then
            calVal4Scrap = scrapValue
            calVal4Depre = netCalVal - scrapValue
        Else
            calVal4Scrap = 0
            calVal4Depre = netCalVal
        End If

        tbxAccDepreValue.Text = depreHistTable.Rows(rowIndex)("ALL_DEPRE").ToString()
        ' Only a grand total strictly greater than the base is rejected. A total equal to the base
        ' is accepted, so in the 11,000 versus 9,000 example above the edit is refused.
        If befAllDepre > calVal4Depre Then
            g.sendError("ค่าเสื่อมราคาที่กรอกมีผลทำให้ค่าเสื่อมราคารวมทั้งหมด มีค่ามากกว่ามูลค่าของทรัพย์สินที่ใช้คิดค่าเสื่อม")

            ' Rejected edit: depreHistTable is left untouched, and every month box plus BOY, EOY
            ' and the yearly total are reloaded from the stored row, so the screen again matches
            ' the table.
            tbxJanDepre.Text = depreHistTable.Rows(rowIndex)("JAN_DEPRE").ToString()
            tbxFebDepre.Text = depreHistTable.Rows(rowIndex)("FEB_DEPRE").ToString()
            tbxMarDepre.Text = depreHistTable.Rows(rowIndex)("MAR_DEPRE").ToString()
            tbxAprDepre.Text = depreHistTable.Rows(rowIndex)("APR_DEPRE").ToString()
            tbxMayDepre.Text = depreHistTable.Rows(rowIndex)("MAY_DEPRE").ToString()
            tbxJunDepre.Text = depreHistTable.Rows(rowIndex)("JUN_DEPRE").ToString()
            tbxJulDepre.Text = depreHistTable.Rows(rowIndex)("JUL_DEPRE").ToString()
            tbxAugDepre.Text = depreHistTable.Rows(rowIndex)("AUG_DEPRE").ToString()
            tbxSepDepre.Text = depreHistTable.Rows(rowIndex)("SEP_DEPRE").ToString()
            tbxOctDepre.Text = depreHistTable.Rows(rowIndex)("OCT_DEPRE").ToString()
            tbxNovDepre.Text = depreHistTable.Rows(rowIndex)("NOV_DEPRE").ToString()
            tbxDecDepre.Text = depreHistTable.Rows(rowIndex)("DEC_DEPRE").ToString()
            tbxAllDepre.Text = depreHistTable.Rows(rowIndex)("ALL_DEPRE").ToString()

            tbxBOYAMT.Text = depreHistTable.Rows(rowIndex)("BOY_AMOUNT").ToString()
            tbxEOYAMT.Text = depreHistTable.Rows(rowIndex)("EOY_AMOUNT").ToString()
            tbxAllDepre.Text = depreHistTable.Rows(rowIndex)("ALL_DEPRE").ToString()

        Else

            ' Accepted edit: the raw text of each box is written into the focused year's row.
            depreHistTable.Rows(rowIndex)("JAN_DEPRE") = tbxJanDepre.Text
            depreHistTable.Rows(rowIndex)("FEB_DEPRE") = tbxFebDepre.Text
            depreHistTable.Rows(rowIndex)("MAR_DEPRE") = tbxMarDepre.Text
            depreHistTable.Rows(rowIndex)("APR_DEPRE") = tbxAprDepre.Text
            depreHistTable.Rows(rowIndex)("MAY_DEPRE") = tbxMayDepre.Text
            depreHistTable.Rows(rowIndex)("JUN_DEPRE") = tbxJunDepre.Text
            depreHistTable.Rows(rowIndex)("JUL_DEPRE") = tbxJulDepre.Text
            depreHistTable.Rows(rowIndex)("AUG_DEPRE") = tbxAugDepre.Text
            depreHistTable.Rows(rowIndex)("SEP_DEPRE") = tbxSepDepre.Text
            depreHistTable.Rows(rowIndex)("OCT_DEPRE") = tbxOctDepre.Text
            depreHistTable.Rows(rowIndex)("NOV_DEPRE") = tbxNovDepre.Text
            depreHistTable.Rows(rowIndex)("DEC_DEPRE") = tbxDecDepre.Text
            depreHistTable.Rows(rowIndex)("ALL_DEPRE") = (CDec(tbxJanDepre.Text) + CDec(tbxFebDepre.Text) + CDec(tbxMarDepre.Text) + _
                                                         CDec(tbxAprDepre.Text) + CDec(tbxMayDepre.Text) + CDec(tbxJunDepre.Text) + _
                                                         CDec(tbxJulDepre.Text) + CDec(tbxAugDepre.Text) + CDec(tbxSepDepre.Text) + _
                                                         CDec(tbxOctDepre.Text) + CDec(tbxNovDepre.Text) + CDec(tbxDecDepre.Text)).ToString("N2")

            'คำนวณคนที่ใช้งานเต็มปี
            If GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString = tbxBuyDate.Text.Trim.Split("/"c)(2) Then
                ' In the purchase year there is no carried balance, so EOY starts from the
                ' calculation price. Its commas are stripped first, so "10,000.00" minus a total
                ' of 3,000 gives 7,000. The year is taken as the third "/"-separated part of the
                ' buy date.
                depreHistTable.Rows(rowIndex)("EOY_AMOUNT") = CDec(tbxCalcPrice.Text.Trim.Replace(",", "")) - CDec(depreHistTable.Rows(rowIndex)("ALL_DEPRE"))
            Else
                ' Later years subtract the year's total from its own beginning-of-year amount, for
                ' example a BOY of 7,000 minus 1,000 gives 6,000.
                depreHistTable.Rows(rowIndex)("EOY_AMOUNT") = CDec(depreHistTable.Rows(rowIndex)("BOY_AMOUNT").ToString()) - CDec(depreHistTable.Rows(rowIndex)("ALL_DEPRE"))
            End If
            tbxAllDepre.Text = depreHistTable.Rows(rowIndex)("ALL_DEPRE").ToString()
        End If
        ' Runs after either branch, so after a rejection it shows the stored EOY.
        tbxEOYAMT.Text = depreHistTable.Rows(rowIndex)("EOY_AMOUNT").ToString()

        'cal eoy
        Dim foundUpper() As DataRow = depreHistTable.Select("DEPRE_YEAR > '" & CInt(depreHistTable.Rows(rowIndex)("DEPRE_YEAR").ToString()).ToString() & "'", "DEPRE_YEAR ASC")
        ' foundUpper holds the rows with a later DEPRE_YEAR in ascending order. Walking them in
        ' that order chains each year's BOY to the previous year's EOY, so a change in one year
        ' flows through every following year.
        If foundUpper.Length > 0 Then
            Dim eoy As Decimal = CDec(depreHistTable.Rows(rowIndex)("EOY_AMOUNT").ToString())
            For upDex As Integer = 0 To foundUpper.Length - 1
                ' Looks each later year up again by exact value. A year that appears in more than
                ' one row is skipped, and the running eoy is not reduced by it.
                Dim upDexRow() As DataRow = depreHistTable.Select("DEPRE_YEAR = '" & foundUpper(upDex)("DEPRE_YEAR").ToString() & "'", "")
                If upDexRow.Length = 1 Then
                    ' For example, with a current EOY of 7,000 and a next year ALL_DEPRE of 1,000,
                    ' that year gets BOY 7,000 and EOY 6,000, and 6,000 becomes the following
                    ' year's BOY.
                    upDexRow(0)("BOY_AMOUNT") = eoy
                    upDexRow(0)("EOY_AMOUNT") = eoy - CDec(upDexRow(0)("ALL_DEPRE"))
                    eoy = eoy - CDec(upDexRow(0)("ALL_DEPRE"))
                End If
            Next
        End If

        ' Sums every row, including the focused one. After a rejection this uses the stored
        ' values, because the table was not changed.
        Dim sumAllDepreA As Decimal = 0
        For Each drow As DataRow In depreHistTable.Rows
            sumAllDepreA = sumAllDepreA + CDec(drow("ALL_DEPRE"))
        Next
        ' Shown with thousands separators. The remaining value below is the net calculation price
        ' minus this accumulated figure.
        tbxAccDepreValue.Text = sumAllDepreA.ToString("#,##0.00")

        '------------------------------------------------------------------------------------------------------------------------

        tbxAssetLeftValue.Text = (CDec(tbxNetCalcPrice.Text) - CDec(tbxAccDepreValue.Text)).ToString("#,##0.00")

    End Sub

    ''' <summary>
    ''' Locks month boxes that fall outside the depreciable period for the focused year. In the
    ''' purchase-year and latest-year branches, boxes are only disabled, so any box not listed keeps
    ''' the Enabled state it already had. enableDepreHistory is the routine that re-enables all
    ''' twelve.
    ''' </summary>
    Private Sub lockDepre()
        ' g.dateConvert's output is parsed with en-US culture. Month and year are zero-padded so
        ' they compare with the two-digit and four-digit Case and year strings below.
        Dim convDate As String = g.dateConvert(tbxBuyDate.Text)
        Dim dateArr As DateTime = Convert.ToDateTime(convDate, New System.Globalization.CultureInfo("en-US"))
        Dim currentMonth As String = dateArr.Month.ToString().PadLeft(2, "0"c)
        Dim currentYear As String = dateArr.Year.ToString().PadLeft(4, "0"c)

        ' Does nothing unless the grid has rows and exactly one row is selected.
        If GridView1.RowCount > 0 And GridView1.SelectedRowsCount = 1 Then
            Dim selectedYear As String = GridView1.GetFocusedRowCellValue("DEPRE_YEAR").ToString()
            ' The latest year and month are padded the same way so they line up with the Case
            ' strings and with selectedYear.
            Dim latestYear As String = GridView1.GetFocusedRowCellValue("LATEST_DEPRE_YEAR").ToString().PadLeft(4, "0"c)
            Dim latestMonth As String = GridView1.GetFocusedRowCellValue("LATEST_DEPRE_MONTH").ToString().PadLeft(2, "0"c)

            '------------------------------------------------------------------------
            If selectedYear = currentYear Then
                ' Purchase year: months before the buy month are locked. For example, a buy month
                ' of "05" disables January to April. This branch is tested first, so if the
                ' purchase year is also the latest year, the latest-month limit is not applied.
                Select Case currentMonth
                    ' A January purchase leaves every month editable.
                    Case "01"
                    Case "02"
                        tbxJanDepre.Enabled = False
                    Case "03"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                    Case "04"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                    Case "05"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                    Case "06"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                    Case "07"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                    Case "08"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                    Case "09"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                    Case "10"
                        tbxJanDepre.Enabled = False
                        tbxFebDepre.Enabled = False
                        tbxMarDepre.Enabled = False
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                    Case "11"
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
                    Case "12"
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
                End Select
                '--------------------------------------------------------------------------------
            ElseIf selectedYear = latestYear Then
                ' Latest depreciation year: months after the latest month are locked. For example,
                ' a latest month of "09" disables October to December.
                Select Case latestMonth
                    Case "01"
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
                    Case "02"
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
                    Case "03"
                        tbxAprDepre.Enabled = False
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "04"
                        tbxMayDepre.Enabled = False
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "05"
                        tbxJunDepre.Enabled = False
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "06"
                        tbxJulDepre.Enabled = False
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "07"
                        tbxAugDepre.Enabled = False
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "08"
                        tbxSepDepre.Enabled = False
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "09"
                        tbxOctDepre.Enabled = False
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "10"
                        tbxNovDepre.Enabled = False
                        tbxDecDepre.Enabled = False
                    Case "11"
                        tbxDecDepre.Enabled = False
                    ' December as the latest month locks nothing.
                    Case "12"

                End Select
            Else
                ' Any other year has every month editable.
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
    ''' Resets the month editors to enabled and empty, and also clears the BOY and EOY boxes.
    ''' tbxAllDepre is not cleared here.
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

#End Region

#Region "Event"

    ''' <summary>
    ''' Leaving a month box recalculates only when the box holds non-blank text, so an untouched or
    ''' whitespace-only box triggers nothing. The handlers for February to August below follow the
    ''' same pattern for their own box.
    ''' </summary>
    Private Sub tbxJanDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxJanDepre.Leave
        If tbxJanDepre.Text.Trim() <> "" Then
            calAllDepre(tbxJanDepre)
        End If
    End Sub

    Private Sub tbxFebDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxFebDepre.Leave
        If tbxFebDepre.Text.Trim() <> "" Then
            calAllDepre(tbxFebDepre)
        End If
    End Sub

    Private Sub tbxMarDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxMarDepre.Leave
        If tbxMarDepre.Text.Trim() <> "" Then
            calAllDepre(tbxMarDepre)
        End If
    End Sub

    Private Sub tbxAprDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAprDepre.Leave
        If tbxAprDepre.Text.Trim() <> "" Then
            calAllDepre(tbxAprDepre)
        End If
    End Sub

    Private Sub tbxMayDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxMayDepre.Leave
        If tbxMayDepre.Text.Trim() <> "" Then
            calAllDepre(tbxMayDepre)
        End If
    End Sub

    Private Sub tbxJunDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxJunDepre.Leave
        If tbxJunDepre.Text.Trim() <> "" Then
            calAllDepre(tbxJunDepre)
        End If
    End Sub

    Private Sub tbxJulDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxJulDepre.Leave
        If tbxJulDepre.Text.Trim() <> "" Then
            calAllDepre(tbxJulDepre)
        End If
    End Sub

    Private Sub tbxAugDepre_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxAugDepre.Leave
        If tbxAugDepre.Text.Trim() <> "" Then
            calAllDepre(tbxAugDepre)
        End If
    End Sub

#End Region

End Class
