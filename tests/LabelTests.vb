''' <summary>The asset label system (AM04), opened from main's menu on MariaDB.</summary>
Public Class LabelTests
    Inherits ScreenTest

    Public Sub New()
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_ENG) VALUES ('2', 'Computer')")
        Execute("INSERT INTO ASSET_GROUP (GROUP_ID, TYPE_ID, GROUP_NAME_ENG) VALUES ('20001', '2', 'Notebook')")
        Execute("INSERT INTO ASSET_LOCATION (LOCATION_ID, LOCATION_NAME_ENG) VALUES ('L01', 'Office')")
        ' Makes four in-use assets 20001-00001 to 20001-00004, each bought on the 15th of months 1
        ' to 4 of 2024.
        For i = 1 To 4
            Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_TYPE, ASSET_GROUP, ASSET_LOCATION, AC_CODE, MODEL_THA, BUY_DATE, STATUS) " &
                    "VALUES (?p0, '2', '20001', 'L01', 'AC1', ?p1, ?p2, '0')", "20001-0000" & i, "Notebook " & i, New Date(2024, i, 15))
        Next
    End Sub

    Private Shared Function OpenAM04() As AM04
        Login()
        ClickMenu("mnuAM04")
        Return Open(Of AM04)()
    End Function

    ''' <summary>The asset codes the grid lists, in grid order.</summary>
    Private Shared Function Listed(ByVal f As AM04) As String()
        ' Grid row handles run from 0 to RowCount - 1, so the codes come back in the order the
        ' grid shows them.
        Return Enumerable.Range(0, f.BandedGridView1.RowCount).Select(Function(h) CStr(f.BandedGridView1.GetRowCellValue(h, "ASSET_CODE"))).ToArray
    End Function

    <Fact>
    Public Sub ViewWithACodeRangeListsExactlyThoseAssets()
        Dim f = OpenAM04()
        ' a sold asset gets no label
        Execute("UPDATE ASSET_ITEM SET STATUS = '2' WHERE ASSET_CODE = '20001-00004'")
        ' Option 1 selects by code range. The range 00002..00004 includes both ends, but asset
        ' 00004 now has status 2 and is left out, leaving two rows.
        f.cmbOption.SelectedIndex = 1
        f.tbxAssetCodeFrom.Text = "20001-00002"
        f.tbxAssetCodeTo.Text = "20001-00004"
        f.btnView.PerformClick()
        Pump()
        Assert.Equal({"20001-00002", "20001-00003"}, Listed(f))
        ' BUY_DATE reaches the grid as text in day/month/year form, not as a Date.
        Assert.Equal("15/02/2024", f.BandedGridView1.GetRowCellValue(0, "BUY_DATE"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PrintMakesOneLabelRowPerPiece()
        Dim f = OpenAM04()
        f.btnView.PerformClick()
        Pump()
        Dim grid = CType(f.GridControl1.Controls(0), DataGridView)
        ' A PCS of 3 on row 0 and the default on row 2 give 3 + 1 = 4 label rows in the preview.
        ' Only the selected grid rows are printed.
        f.BandedGridView1.SetRowCellValue(0, "PCS", 3)
        grid.ClearSelection()
        grid.Rows(0).Selected = True
        grid.Rows(2).Selected = True
        f.BtnPrint.PerformClick()
        Pump()
        ' The preview title comes from the report's type name in the XtraReports stub, so it
        ' identifies the ASSET_LABEL report. Single fails the test if no such window is open, or
        ' more than one.
        Dim preview = Application.OpenForms.Cast(Of Form).Single(Function(w) w.Text = "ASSET_LABEL - Preview")
        Dim rows = CType(CType(preview.Controls(0), DataGridView).DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r("ASSET_CODE") & " " & r("MODEL_THA"))
        Assert.Equal({"20001-00001 Notebook 1", "20001-00001 Notebook 1", "20001-00001 Notebook 1", "20001-00003 Notebook 3"}, rows)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub PrintWithNoRowSelectedAsksForOne()
        Dim f = OpenAM04()
        f.BtnPrint.PerformClick()
        Pump()
        Assert.Equal("กรุณาเลือก ทรัพย์สินที่ต้องการพิมพ์ในตารางก่อน", LastMessage())
    End Sub

End Class
