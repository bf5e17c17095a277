Imports System.Reflection

''' <summary>The asset register (AM01) and asset movement (AM05), opened from main's menu on MariaDB.</summary>
Public Class AssetTests
    Inherits ScreenTest

    ''' <summary>
    ''' Seeds the rows every test here relies on: type 2, group 20001 under it, locations L01 and
    ''' L02, and one asset user U01. The tests expect the first asset saved in group 20001 to get
    ''' code 20001-0001.
    ''' </summary>
    Public Sub New()
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_ENG) VALUES ('2', 'Computer')")
        Execute("INSERT INTO ASSET_GROUP (GROUP_ID, TYPE_ID, GROUP_NAME_ENG) VALUES ('20001', '2', 'Notebook')")
        Execute("INSERT INTO ASSET_LOCATION (LOCATION_ID, LOCATION_NAME_ENG) VALUES ('L01', 'Office'), ('L02', 'Store')")
        Execute("INSERT INTO ASSET_USER (USER_ID, USER_FIRSTNAME, USER_LASTNAME) VALUES ('U01', 'Somchai', 'Dee')")
    End Sub

    ''' <summary>Raises a control's Leave event, as moving the focus away does.</summary>
    Private Shared Sub LeaveBox(ByVal c As Control)
        ' OnLeave is protected on Control, so it is reached by reflection. This runs the box's
        ' Leave handler without needing real focus, which a test form may not have; Pump then runs
        ' whatever the handler left on the message queue.
        GetType(Control).GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Pump()
    End Sub

    Private Shared Function OpenAM01() As AM01
        ' Logs in and opens AM01 through main's menu, the same way a user gets there, so any setup
        ' main does when it opens the form also runs here.
        Login()
        ClickMenu("mnuAssetMngr")
        Return Open(Of AM01)()
    End Function

    ''' <summary>Two assets at L01, the second held by U01, and AM05 opened from the menu.</summary>
    Private Shared Function OpenAM05() As AM05
        ' Asset 0001 has no holder (RESP_USER_ID NULL) and 0002 is held by U01. The AM05 tests
        ' depend on this difference to check which holder a move records.
        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_TYPE, ASSET_GROUP, ASSET_LOCATION, RESP_USER_ID, MODEL_ENG, BUY_DATE) VALUES " &
                "('20001-0001', '2', '20001', 'L01', NULL, 'Notebook A', '2026-03-15'), ('20001-0002', '2', '20001', 'L01', 'U01', 'Notebook B', '2026-04-01')")
        Login()
        ClickMenu("mnuAM05")
        Return Open(Of AM05)()
    End Function

    ''' <summary>New, the fields of one asset in group 20001 at L01, then Save. A picture file is
    ''' taken as btnBrowse's dialog takes it.</summary>
    Private Shared Sub SaveNew(ByVal f As AM01, ByVal model As String, Optional ByVal qty As Integer = 1, Optional ByVal picture As String = "")
        f.btnNew.PerformClick()
        f.lkupType.EditValue = "2"
        f.lkupGroup.EditValue = "20001"
        f.lkupLocation.EditValue = "L01"
        f.tbxModelTH.Text = model
        f.tbxModelEN.Text = model
        f.tbxBuyDate.Text = "15/03/2026"
        f.tbxLife.Text = "5"
        ' Leaving tbxLife is what fills in the depreciation rate: for life 5 the saved rate is
        ' 20.00 (100 / 5), as TwoAssetsInOneGroupGetTwoRunningNumbers checks. Setting Text alone
        ' would not run that handler.
        LeaveBox(f.tbxLife)
        f.tbxScrapValue.Text = "1"
        ' The buy price is above the scrap value of 1; a price below the scrap value is refused
        ' when its box is left (see BuyPriceBelowScrapValueIsRefused).
        f.tbxBuyPrice.Text = "12,001.000"
        f.tbxCalcPrice.Text = "12,001.000"
        f.spinQty.Value = qty
        If picture <> "" Then
            ' Fills the same two places a Browse dialog would: the private imagePath field, which
            ' the save reads the file from, and the preview image. No dialog is shown.
            GetType(AM01).GetField("imagePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, picture)
            f.imgSample.Image = New Bitmap(picture)
        End If
        f.btnSave.PerformClick()
        Pump()
    End Sub

    ''' <summary>Filter on all types, groups and locations, then focus the row of the code.</summary>
    Private Shared Sub FilterAndSelect(ByVal lookups() As DevExpress.XtraEditors.LookUpEdit, ByVal filter As DevExpress.XtraEditors.SimpleButton,
                                      ByVal view As DevExpress.XtraGrid.Views.Grid.GridView, ByVal code As String)
        For Each l In lookups
            l.EditValue = "All"
        Next
        filter.PerformClick()
        Pump()
        ' LocateByValue searches the ASSET_CODE column from row 0 and returns the row's handle.
        ' Focusing that handle is what loads the row into the form's fields, and the tests read
        ' those fields next.
        view.FocusedRowHandle = view.LocateByValue(0, view.Columns("ASSET_CODE"), code)
        Pump()
    End Sub

    <Fact>
    Public Sub TwoAssetsInOneGroupGetTwoRunningNumbers()
        Dim f = OpenAM01()
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), "am01-picture.png")
        ' The Using block disposes the bitmap, so the file is written and closed before SaveNew
        ' reads it back.
        Using bmp As New Bitmap(8, 8)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        SaveNew(f, "Notebook A", picture:=picture)
        SaveNew(f, "Notebook B")
        ' Exactly two messages must have been shown, one save confirmation per asset; any other
        ' message box would add an entry and fail the test.
        Assert.Equal({"บันทึกข้อมูลเรียบร้อย", "บันทึกข้อมูลเรียบร้อย"}, Messages.ToArray)
        ' the picture stays with the first asset; ADD NEW clears it for the second
        Assert.Equal("20001-0001", Scalar("SELECT GROUP_CONCAT(ASSET_CODE) FROM ASSET_ITEM WHERE IMAGE IS NOT NULL"))
        ' The stored IMAGE is as long as the PNG file, so the file's bytes are saved as they are.
        Assert.Equal(New IO.FileInfo(picture).Length, CLng(Scalar("SELECT LENGTH(IMAGE) FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'")))
        Assert.Equal("Notebook A", Scalar("SELECT MODEL_ENG FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
        Assert.Equal("Notebook B", Scalar("SELECT MODEL_ENG FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0002'"))
        ' SaveNew never sets the depreciation type or scrap flag, so SL and IN here are the form's
        ' defaults. The rate 20.00 comes from life 5, and 1.000 is the scrap value that was typed.
        Assert.Equal("SL 20.00 1.000 IN", Scalar("SELECT CONCAT_WS(' ', DEPRE_TYPE, DEPRE_RATE, SCRAP_VALUE, SCRAP_FLAG) FROM ASSET_DEPRE_INFO WHERE ASSET_CODE = '20001-0002'"))
        ' the grid is reloaded after the save and holds both, the saved one focused
        Assert.Equal(2, f.assetGridView.RowCount)
        ' tbxAssetNo holds only the running part of the code; after the save the asset just saved
        ' is still the one shown.
        Assert.Equal("0002", f.tbxAssetNo.Text)
    End Sub

    <Fact>
    Public Sub EditedAssetShowsItsChangeAfterFilter()
        Dim f = OpenAM01()
        ' The first asset is saved with quantity 2. It still makes one ASSET_ITEM row with QTY 2,
        ' which is why the count at the end is 2.
        SaveNew(f, "Notebook A", qty:=2)
        SaveNew(f, "Notebook B")
        FilterAndSelect({f.lkupType, f.lkupGroup, f.lkupLocation}, f.btnFilter, f.assetGridView, "20001-0001")
        Assert.Equal("0001", f.tbxAssetNo.Text)
        Assert.Equal(2D, f.spinQty.Value)
        f.tbxModelEN.Text = "Notebook A, new battery"
        ' This save runs while the filter lookups still read "All". It must update the selected
        ' asset and keep its type, group and location, which the query below checks.
        f.btnSave.PerformClick()
        Pump()
        FilterAndSelect({f.lkupType, f.lkupGroup, f.lkupLocation}, f.btnFilter, f.assetGridView, "20001-0001")
        Assert.Equal("Notebook A, new battery", f.tbxModelEN.Text)
        ' saved with the filter lookups on "All": type, group and location stay
        Assert.Equal("2 20001 L01 2", Scalar("SELECT CONCAT_WS(' ', ASSET_TYPE, ASSET_GROUP, ASSET_LOCATION, QTY) FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM ASSET_ITEM")))
    End Sub

    <Fact>
    Public Sub DeletedAssetIsRefusedASecondTime()
        Dim f = OpenAM01()
        SaveNew(f, "Notebook A")
        FilterAndSelect({f.lkupType, f.lkupGroup, f.lkupLocation}, f.btnFilter, f.assetGridView, "20001-0001")
        ' Delete only sets CANCEL_FLAG to '*' and keeps the row. When the asset is selected again,
        ' Save and Delete are both disabled for it.
        f.btnDelete.PerformClick()
        Pump()
        Assert.Equal("ยกเลิกข้อมูลเรียบร้อย", LastMessage())
        Assert.Equal("*", Scalar("SELECT CANCEL_FLAG FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
        FilterAndSelect({f.lkupType, f.lkupGroup, f.lkupLocation}, f.btnFilter, f.assetGridView, "20001-0001")
        Assert.False(f.btnDelete.Enabled)
        Assert.False(f.btnSave.Enabled)
    End Sub

    <Fact>
    Public Sub BuyPriceBelowScrapValueIsRefused()
        Dim f = OpenAM01()
        ' These boxes are filled on the freshly opened form without pressing New. Leaving
        ' tbxBuyPrice compares 500 against the scrap value of 1,000, refuses the price and clears
        ' the box.
        f.tbxScrapValue.Text = "1,000.000"
        f.tbxBuyPrice.Text = "500.000"
        LeaveBox(f.tbxBuyPrice)
        Assert.Equal("ราคาซื้อต้องมากกว่าราคาซาก", LastMessage())
        Assert.Equal("", f.tbxBuyPrice.Text)
    End Sub

    <Fact>
    Public Sub MovedAssetHasHistoryAndNewLocation()
        Dim m = OpenAM05()
        FilterAndSelect({m.lkupType, m.lkupGroup, m.lkupLocation}, m.btnFilter, m.assetGridView, "20001-0001")
        m.lkupLocation2.EditValue = "L02"
        m.lkupUser.EditValue = "U01"
        m.btnMove.PerformClick()
        Pump()
        Assert.Equal("ทำรายการเรียบร้อย", LastMessage())
        ' CONCAT_WS skips NULLs, so each listed column holds a value. The old holder is stored as
        ' "-" because asset 0001 had none, and USER_ID is ADMIN, the login the test ran as.
        Assert.Equal("L01 L02 - U01 ADMIN", Scalar("SELECT CONCAT_WS(' ', OLD_LOCATION, NEW_LOCATION, OLD_USER, NEW_USER, USER_ID) FROM ASSET_MOVEMENT_HISTORY"))
        Assert.Equal("L02 U01", Scalar("SELECT CONCAT_WS(' ', ASSET_LOCATION, RESP_USER_ID) FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
        ' ticking Clear takes the responsible user off again
        m.chkClear.Checked = True
        m.btnMove.PerformClick()
        Pump()
        Assert.Null(Scalar("SELECT RESP_USER_ID FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
        Assert.Equal(2, CInt(Scalar("SELECT COUNT(*) FROM ASSET_MOVEMENT_HISTORY")))
    End Sub

    <Fact>
    Public Sub TypedAssetCodeMovesWithItsOwnHolder()
        Dim m = OpenAM05()
        FilterAndSelect({m.lkupType, m.lkupGroup, m.lkupLocation}, m.btnFilter, m.assetGridView, "20001-0002")
        Assert.Equal("U01", m.lblUserID.Text)
        ' then the other asset by its code: its own holder (none) shows and is what the move records
        m.tbxAssetCode.Text = "20001-0001"
        LeaveBox(m.tbxAssetCode)
        Assert.Equal("Notebook A", m.tbxModelEN.Text)
        Assert.Equal("-", m.lblUserID.Text)
        m.lkupLocation2.EditValue = "L02"
        m.btnMove.PerformClick()
        Pump()
        Assert.Equal("20001-0001 L01 L02 -", Scalar("SELECT CONCAT_WS(' ', ASSET_CODE, OLD_LOCATION, NEW_LOCATION, OLD_USER, NEW_USER) FROM ASSET_MOVEMENT_HISTORY"))
        ' Because CONCAT_WS drops NULLs, "L02" alone means RESP_USER_ID stayed empty after the
        ' move.
        Assert.Equal("L02", Scalar("SELECT CONCAT_WS(' ', ASSET_LOCATION, RESP_USER_ID) FROM ASSET_ITEM WHERE ASSET_CODE = '20001-0001'"))
    End Sub

End Class
