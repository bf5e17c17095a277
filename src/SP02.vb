''' <summary>
''' Edits persistent user defaults stored in My.Settings: a theme name, three radio-group indexes
''' and a scrap value. On load, the saved settings fill the controls. OK writes the controls back,
''' saves them and applies the theme to main's skin. Restore writes fixed defaults to the controls
''' and the settings at once. Closing the form by any route re-enables main and its options menu.
''' </summary>
Public Class SP02

#Region "defined variable"
    Dim g As New generalClass
#End Region
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click

        ' Nothing is changed unless the prompt returns DialogResult.Yes.
        If g.sendYesNo("ต้องการเปลี่ยนแปลงการตั้งค่าต่างๆกลับไปสู่ค่าเริ่มต้นหรือไม่?") = Windows.Forms.DialogResult.Yes Then
            My.Settings.selectedTheme = My.Settings.defTheme
            ' IndexOf returns -1 if the name is not in the list, which leaves the combo with no
            ' selection.
            cmbTheme.SelectedIndex = cmbTheme.Properties.Items.IndexOf("The Asphalt World")
            main.mainLF.LookAndFeel.SkinName = "The Asphalt World"

            rdoDepreType.SelectedIndex = 0
            My.Settings.defDepreType = "0"
            rdoClacFlag.SelectedIndex = 0
            My.Settings.defCalcFlag = "0"
            rdoScrapFlag.SelectedIndex = 1
            My.Settings.defScrapFlag = "1"
            tbxScrapValue.Text = "1.000"
            My.Settings.defScrapValue = "1.000"

            ' Without Save, the restored values would last only for the current session.
            My.Settings.Save()

            g.sendOK("การตั้งค่าต่างๆได้กลับสู่ค่าเริ่มต้นเรียบร้อยแล้ว")
        End If
    End Sub

    Private Sub loadValue()
        cmbTheme.SelectedIndex = cmbTheme.Properties.Items.IndexOf(My.Settings.selectedTheme)

        ' A blank setting falls back to "0". IIf returns an Object, so the string is late-bound to
        ' an Integer index; for example, "1" selects the second option.
        rdoDepreType.SelectedIndex = IIf(My.Settings.defDepreType.Trim = "", "0", My.Settings.defDepreType)
        rdoClacFlag.SelectedIndex = IIf(My.Settings.defCalcFlag.Trim = "", "0", My.Settings.defCalcFlag)
        rdoScrapFlag.SelectedIndex = IIf(My.Settings.defScrapFlag.Trim = "", "0", My.Settings.defScrapFlag)
        tbxScrapValue.Text = My.Settings.defScrapValue
    End Sub

    Private Sub SP02_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' FormClosed runs for OK, Close and the window frame alike.
        main.Enabled = True
        main.mnuOptions.Enabled = True
    End Sub

    Private Sub SP02_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        loadValue()
        Me.Icon = main.Icon
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Indexes are stored as strings such as "0" or "1", the form that loadValue reads back.
        My.Settings.defDepreType = rdoDepreType.SelectedIndex.ToString
        My.Settings.defCalcFlag = rdoClacFlag.SelectedIndex.ToString
        My.Settings.defScrapFlag = rdoScrapFlag.SelectedIndex.ToString
        My.Settings.defScrapValue = tbxScrapValue.Text.Trim
        My.Settings.selectedTheme = cmbTheme.Text
        My.Settings.Save()
        ' The skin is applied from the saved name, so main takes the new theme right away.
        main.mainLF.LookAndFeel.SkinName = My.Settings.selectedTheme
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
