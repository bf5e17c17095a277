' Keeps an asset's depreciation fields consistent on a form. On load it gives either the SQL
' Server or the MySQL connection its connection string, based on the saved server setting, then
' resets the form. The helpers fill dependent boxes from the user's input: the depreciation rate
' from the type and life, the expiry date from the buy date plus the life, and the net price from
' the calculation price and the scrap value. Closing the form re-enables the menu.
Imports DevExpress.XtraEditors

Imports MySql.Data.MySqlClient
Imports System.Globalization

Partial Public Class AM03
    Inherits System.Windows.Forms.Form

    Private Sub AM03_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        main.mnuAM03.Enabled = True

        enableAllMenu()
    End Sub

    Private Sub AM03_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = getSqlConnectionString()

        Else
            mysqlconn.ConnectionString = getSqlConnectionString()

        End If

        clearForm()
        tbxAssetCode.Focus()

    End Sub

    ''' <summary>
    ''' Blanks every input, sets the three radio groups to their defaults, empties the depreciation
    ''' history and clears _status before calling lockControl.
    ''' </summary>
    Private Sub clearForm()

        tbxAssetCode.Text = ""
        tbxBuyDate.Text = ""
        tbxLife.Text = ""
        tbxExpireDate.Text = ""

        tbxBuyPrice.Text = ""
        tbxCalcPrice.Text = ""
        tbxScrapValue.Text = ""
        tbxNetCalcPrice.Text = ""

        tbxAccDepre.Text = ""
        tbxDepreDate.Text = ""
        tbxDepreRate.Text = ""

        tbxInstallDate.Text = ""

        rdoDepreType.SelectedIndex = 0
        rdoScrapFlag.SelectedIndex = 1
        rdoClacFlag.SelectedIndex = 0

        depreHistTable.Clear()

        enableDepreHistory()

        _status = ""

        lockControl()

    End Sub

    Private Sub getRate()
        ' An empty life clears the rate instead of converting blank text.
        If tbxLife.Text = "" Then
            tbxDepreRate.Text = ""
            Exit Sub
        End If

        tbxDepreRate.Text = getDepreRate(rdoDepreType.Properties.Items(rdoDepreType.SelectedIndex).Value.ToString, CInt(tbxLife.Text)).ToString("N2")

    End Sub

    Private Sub getExpDate()

        If tbxBuyDate.Text <> "" And tbxLife.Text <> "" Then

            Dim expireDate As DateTime

            ' The life is added as whole years, so a buy date of 15 March 2020 with a life of 5
            ' gives 15/03/2025.
            expireDate = Convert.ToDateTime(dateConvert(tbxBuyDate.Text), New CultureInfo("en-US")).AddYears(CInt(tbxLife.Text))

            tbxExpireDate.Text = expireDate.ToString("dd/MM/yyyy", New CultureInfo("en-US"))
        Else

            tbxExpireDate.Text = ""


        End If

    End Sub

    Private Sub calcNetPrice()

        ' If any of the three boxes is blank, the existing net price is left as it is.
        If tbxBuyPrice.Text <> "" And tbxCalcPrice.Text <> "" And tbxScrapValue.Text <> "" Then

            Dim calcPrice As Decimal
            Dim scrap As Decimal

            ' Commas are stripped first, so "1,200.50" parses as 1200.50.
            calcPrice = Convert.ToDecimal(tbxCalcPrice.Text.Replace(",", ""))
            scrap = Convert.ToDecimal(tbxScrapValue.Text.Replace(",", ""))

            ' Scrap is deducted only when the second scrap option is selected, so 10,000 with a
            ' scrap value of 1,000 shows 9,000.000.
            If rdoScrapFlag.SelectedIndex = 0 Then
                calcPrice = calcPrice
            Else
                calcPrice = calcPrice - scrap
            End If

            tbxNetCalcPrice.Text = calcPrice.ToString("N3")

        End If

    End Sub

End Class
