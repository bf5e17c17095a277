''' <summary>The SQL-Server-only screens, opened from main's menu on MariaDB: the parts that run without the server.</summary>
Public Class SqlServerScreensTests
    Inherits ScreenTest

    ''' <summary>Types text into a cell of a grid, as a user does, and leaves the cell.</summary>
    Private Shared Sub TypeInCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal column As String, ByVal text As String)
        grid.Focus()
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
        Pump()
    End Sub

    <Fact>
    Public Sub OfflineCheckFlagsRepeatedAssetCodes()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath, "ast01_check.xml")
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""utf-8""?><CHECK>" &
            "<CS_CHECKSTOCK><ASSET_CODE>20001-00001</ASSET_CODE><LOCATION_ID>L01</LOCATION_ID><CHECKER>Somchai</CHECKER></CS_CHECKSTOCK>" &
            "<CS_CHECKSTOCK><ASSET_CODE>20001-00002</ASSET_CODE><LOCATION_ID>L01</LOCATION_ID><CHECKER>Somchai</CHECKER></CS_CHECKSTOCK>" &
            "<CS_CHECKSTOCK><ASSET_CODE>20001-00001</ASSET_CODE><LOCATION_ID>L02</LOCATION_ID><CHECKER>Somchai</CHECKER></CS_CHECKSTOCK></CHECK>")
        Login()
        ClickMenu("mnuAST01_OFFLINE")
        Dim f = Open(Of AST01_OFFLINE)()
        f.TbeBrowse.Text = file
        f.BtnLoadXML.PerformClick()
        Pump()
        f.BtnGetData.PerformClick()
        Pump()
        Dim status = f.DataTable1.Rows.Cast(Of DataRow).Select(Function(r) r("CHECK_STATUS").ToString)
        Assert.Equal({"DUT", "", "DUT"}, status)
        Assert.Equal({"ใน Table นี้มีหมายเลข Asset Code ซ้ำ กรุณาลบหมายเลขที่ซ้ำ แล้วตรวจสอบใหม่อีกครั้ง"}, Messages)
        Assert.False(f.btnSave.Enabled)
    End Sub

    ''' <summary>AST01 is the same screen under its own item, and closing it gives back that item only.</summary>
    <Fact>
    Public Sub CheckAssetGivesBackOnlyItsOwnItem()
        Dim m = Login()
        ClickMenu("mnuAST01_OFFLINE")
        ClickMenu("mnuAST01")
        Dim f = Open(Of AST01)()
        Assert.False(m.mnuAST01.Enabled)
        f.Close()
        Pump()
        Assert.True(m.mnuAST01.Enabled)
        Assert.False(m.mnuAST01_OFFLINE.Enabled)
    End Sub

    ''' <summary>After a MariaDB login the stock reports open with their SQL Server look-ups reported, and View hands
    ''' the report the four parameters of the last click only; a date that does not exist is refused.</summary>
    <Fact>
    Public Sub StockReportGetsTheParametersOfTheLastView()
        Login()
        ClickMenu("mnuAST05")
        Dim f = Open(Of AST05)()
        For Each day In {"15/06/2024", "31/12/2025"}
            f.TbxStockDate.Text = day
            f.BtnViewReport.PerformClick()
        Next
        Dim sent = f.CrystalReportViewer1.ParameterFieldInfo.Select(Function(p) p.ParameterFieldName & "=" & String.Join(",", p.CurrentValues))
        Assert.Equal({"@ASSET_TYPE=0", "@DEP_CODE=0", "@STOCK_DATE=2025-12-31", "@P_DEPRE_YEAR=2025"}, sent)
        Assert.IsType(Of AST05_Report)(f.CrystalReportViewer1.ReportSource)
        Assert.Equal(2, Messages.Count)
        ' a day the month lacks is refused like an empty date
        f.TbxStockDate.Text = "31/04/2024"
        f.BtnViewReport.PerformClick()
        Assert.Equal("กรุณากรอก [Stock Date]", LastMessage())
    End Sub

    <Fact>
    Public Sub ImportedAssetGetsItsExpiryFromBuyDateAndLife()
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_ENG) VALUES ('2', 'Computer')")
        Login()
        ClickMenu("mnuAM06")
        Dim f = Open(Of AM06)()
        Assert.Equal({"", "2"}, f.typeTable.Rows.Cast(Of DataRow).Select(Function(r) r("TYPE_ID").ToString))
        ' One purchase line, as the SQL Server purchase query fills it (its Fill adds PS_NO).
        f.DT_PURCHASE.Columns.Add("PS_NO")
        f.DT_PURCHASE.Rows.Add("1", "15/03/2024", "โน้ตบุ๊ก", "Notebook", 2, 30000, "PS001")
        CType(f.GridControl2.Controls(0), DataGridView).Rows(0).Selected = True
        f.BtnImport.PerformClick()
        Pump()
        Assert.Equal("14/03/2025", f.GridView1.GetRowCellValue(0, "EXPIRE_DATE"))
        Dim grid = CType(f.GridControl1.Controls(0), DataGridView)
        TypeInCell(grid, 0, "colLIFE", "5")
        Assert.Equal("14/03/2029", f.GridView1.GetRowCellValue(0, "EXPIRE_DATE"))
        TypeInCell(grid, 0, "colBUY_DATE", "01/01/2020")
        Assert.Equal("31/12/2024", f.GridView1.GetRowCellValue(0, "EXPIRE_DATE"))
        TypeInCell(grid, 0, "colBUY_DATE", "")
        Assert.Equal(DBNull.Value, f.GridView1.GetRowCellValue(0, "EXPIRE_DATE"))
        Assert.Empty(Messages)
    End Sub

End Class
