''' <summary>
''' Depreciation on MariaDB: the monthly run (AM02) and special asset management (AM03), opened from
''' main's menu. Figures by hand: A001 SL, price 12,001, scrap 1 EX, life 5, monthly, bought 15/03/2023
''' -> 12,000 / 5 / 12 = 200.00 a month; A002 DB, price 10,000 IN, life 5, bought 10/01/2023 ->
''' 10,000 x 40% / 12 = 333.33 a month in 2023, (10,000 - 3,999.96) x 40% / 12 = 200.00 in 2024.
''' </summary>
Public Class DepreciationTests
    Inherits ScreenTest

    Public Sub New()
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_THA, TYPE_NAME_ENG) VALUES ('2', 'คอมพิวเตอร์', 'Computer')")
        AddAsset("A001", 12001, 1, "EX", "SL", 5, "2023-03-15")
        AddAsset("A002", 10000, 0, "IN", "DB", 5, "2023-01-10")
        Login()
    End Sub

    <Fact>
    Public Sub MonthlyRunsPostEachMonthOverAYearEnd()
        For i = 1 To 13 ' 1/2023 (the earliest buy month, answered Yes) .. 1/2024
            RunMonth()
        Next
        Assert.Equal("1/2024", Scalar("SELECT CONCAT(DEPRE_MONTH, '/', DEPRE_YEAR) FROM ASSET_DEPRE_MONTH_YEAR_HISTORY ORDER BY PROCESS_DATE DESC LIMIT 1"))
        Assert.Equal({0D, 0D, 200D, 200D, 200D, 200D, 200D, 200D, 200D, 200D, 200D, 200D, 2000D}, History("A001", 2023))
        Assert.Equal(200D, History("A001", 2024)(0))
        Assert.Equal("2200.00 2024-01-31", Scalar("SELECT CONCAT(DEPRE_TOTAL, ' ', DEPRE_DATE) FROM ASSET_DEPRE_INFO WHERE ASSET_CODE = 'A001'"))
        ' declining balance: one amount within 2023, a lower one from 2024
        Assert.Equal(Enumerable.Repeat(333.33D, 12).Concat({3999.96D}), History("A002", 2023))
        Assert.Equal(200D, History("A002", 2024)(0))
    End Sub

    <Fact>
    Public Sub MonthReachingTheCapPostsTheRestAndExpires()
        ' price 1,000, scrap 100 IN, life 1: 83.33 a month; March-December 2023 posted = 833.30
        AddAsset("A003", 1000, 100, "IN", "SL", 1, "2023-03-02")
        Posted("A003", 2023, "2023-12-31", "MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE", 83.33D)
        Execute("INSERT INTO ASSET_DEPRE_MONTH_YEAR_HISTORY VALUES (12, 2023, '*', 'ADMIN', NOW() - INTERVAL 1 DAY)")
        RunMonth()
        Assert.Equal(66.7D, History("A003", 2024)(0))
        Assert.Equal("900.00 4", Scalar("SELECT CONCAT(D.DEPRE_TOTAL, ' ', I.STATUS) FROM ASSET_DEPRE_INFO D JOIN ASSET_ITEM I ON I.ASSET_CODE = D.ASSET_CODE WHERE D.ASSET_CODE = 'A003'"))
    End Sub

    <Fact>
    Public Sub RollbackUndoesExactlyTheLastMonthAndProcessPostsItAgain()
        Posted("A001", 2023, "2023-12-31", "MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE", 200D)
        Posted("A001", 2024, "2024-02-29", "JAN_DEPRE, FEB_DEPRE", 200D)
        Dim f = OpenAM03("A001")
        f.btnRollback.PerformClick()
        Pump()
        Assert.Equal({200D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 0D, 200D}, History("A001", 2024))
        Assert.Equal(2000D, History("A001", 2023)(12))
        Assert.Equal("2200.00 2024-01-31", Scalar("SELECT CONCAT(DEPRE_TOTAL, ' ', DEPRE_DATE) FROM ASSET_DEPRE_INFO WHERE ASSET_CODE = 'A001'"))
        Assert.Equal("31/01/2024", f.tbxDepreDate.Text)
        f.btnProcess.PerformClick()
        Pump()
        Assert.Equal("ทรัพย์สินรหัส A001 ประมวลผลค่าเสื่อมราคาเดือน 02/2024 จำนวน 200.00 เรียบร้อย", LastMessage())
        Assert.Equal(200D, History("A001", 2024)(1))
        Assert.Equal("29/02/2024", f.tbxDepreDate.Text)
    End Sub

    <Fact>
    Public Sub SettingsAreSaved()
        Dim f = OpenAM03("A002")
        f.rdoDepreType.SelectedIndex = 0
        TypeIn(f.tbxLife, "4", f.tbxAssetCode)
        Assert.Equal("25.00", f.tbxDepreRate.Text)
        f.rdoClacFlag.SelectedIndex = 0
        f.btnSave.PerformClick()
        Pump()
        Assert.Equal("บันทึกข้อมูลเรียบร้อย", LastMessage())
        Assert.Equal("SL 25.00 D 4 2027-01-10", Scalar("SELECT CONCAT(D.DEPRE_TYPE, ' ', D.DEPRE_RATE, ' ', D.DIV_FLAG, ' ', I.LIFE, ' ', I.EXPIRE_DATE) FROM ASSET_DEPRE_INFO D JOIN ASSET_ITEM I ON I.ASSET_CODE = D.ASSET_CODE WHERE D.ASSET_CODE = 'A002'"))
    End Sub

    <Fact>
    Public Sub HistoryEditIsSavedAndOnePastTheCapIsRefused()
        Posted("A001", 2023, "2023-12-31", "MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE", 200D)
        Posted("A001", 2024, "2024-12-31", "JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE", 200D)
        Dim f = OpenAM03("A001")
        f.XtraTabControl1.SelectedTabPage = f.XtraTabPage2
        Pump()
        f.GridView1.FocusedRowHandle = 1
        Pump()
        Assert.Equal("10,001.00", CDec(f.tbxBOYAMT.Text).ToString("N2"))
        ' 2,000 + 2,200 + 8,000 passes 12,001 - 1 = 12,000
        TypeIn(f.tbxDecDepre, "8000", f.tbxNovDepre)
        Assert.Equal("ค่าเสื่อมราคาที่กรอกมีผลทำให้ค่าเสื่อมราคารวมทั้งหมด มีค่ามากกว่ามูลค่าของทรัพย์สินที่ใช้คิดค่าเสื่อม", LastMessage())
        Assert.Equal(200D, CDec(f.tbxDecDepre.Text))
        ' up to the cap: 2,000 + 2,200 + 7,800 = 12,000, the rest of the price is the scrap
        TypeIn(f.tbxDecDepre, "7800", f.tbxNovDepre)
        f.btnHistorySave.PerformClick()
        Pump()
        Assert.Equal("บันทึกข้อมูลเรียบร้อย", LastMessage())
        Assert.Equal({7800D, 10000D}, {History("A001", 2024)(11), History("A001", 2024)(12)})
        Assert.Equal("12000.00 4", Scalar("SELECT CONCAT(D.DEPRE_TOTAL, ' ', I.STATUS) FROM ASSET_DEPRE_INFO D JOIN ASSET_ITEM I ON I.ASSET_CODE = D.ASSET_CODE WHERE D.ASSET_CODE = 'A001'"))
    End Sub

    ''' <summary>An asset in use with its depreciation settings and nothing posted.</summary>
    Private Sub AddAsset(code As String, price As Decimal, scrap As Decimal, scrapFlag As String, type As String, life As Integer, buyDate As String)
        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_TYPE, QTY, BUY_PRICE, CAL_PRICE, BUY_DATE, LIFE, EXPIRE_DATE, STATUS) " &
                "VALUES (?p0, '2', 1, ?p1, ?p1, ?p2, ?p3, ?p2 + INTERVAL ?p3 YEAR, '0')", code, price, buyDate, life)
        Execute("INSERT INTO ASSET_DEPRE_INFO (ASSET_CODE, DEPRE_TYPE, DEPRE_RATE, DEPRE_TOTAL, DIV_FLAG, SCRAP_VALUE, SCRAP_FLAG) " &
                "VALUES (?p0, ?p1, ?p2, 0, 'M', ?p3, ?p4)", code, type, If(type = "DB", 200, 100) / life, scrap, scrapFlag)
    End Sub

    ''' <summary>A year of history with the same amount in the given months, and the asset brought up to it.</summary>
    Private Sub Posted(code As String, year As Integer, depreDate As String, months As String, amount As Decimal)
        Dim n = months.Split(","c).Length
        Execute("INSERT INTO ASSET_DEPRE_HISTORY (ASSET_CODE, DEPRE_YEAR, CAL_PRICE, " & months & ", ALL_DEPRE) " &
                "VALUES (?p0, ?p1, (SELECT CAL_PRICE FROM ASSET_ITEM WHERE ASSET_CODE = ?p0), " &
                String.Join(", ", Enumerable.Repeat("?p2", n)) & ", ?p2 * " & n & ")", code, year, amount)
        Execute("UPDATE ASSET_DEPRE_INFO SET DEPRE_DATE = ?p1, DEPRE_TOTAL = (SELECT SUM(ALL_DEPRE) FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = ?p0) WHERE ASSET_CODE = ?p0", code, depreDate)
    End Sub

    ''' <summary>JAN_DEPRE .. DEC_DEPRE and ALL_DEPRE of one history row.</summary>
    Private Function History(code As String, year As Integer) As Decimal()
        Dim values As New List(Of Decimal)
        Using conn As New MySqlConnection(Connection)
            conn.Open()
            Dim cmd As New MySqlCommand("SELECT JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, ALL_DEPRE FROM ASSET_DEPRE_HISTORY WHERE ASSET_CODE = ?p0 AND DEPRE_YEAR = ?p1", conn)
            cmd.Parameters.AddWithValue("?p0", code)
            cmd.Parameters.AddWithValue("?p1", year)
            Using r = cmd.ExecuteReader
                Assert.True(r.Read, "no history " & code & " " & year)
                For i = 0 To 12
                    values.Add(r.GetDecimal(i))
                Next
            End Using
        End Using
        Return values.ToArray
    End Function

    ''' <summary>Asset Management > Depreciation Processing, Process: the period is told and the form closes.</summary>
    Private Sub RunMonth()
        ' periods are told apart by PROCESS_DATE, kept to the second
        Threading.Thread.Sleep(1000)
        ClickMenu("mnuAM02")
        Dim f = Open(Of Global.ASSET_MANAGER.AM02)()
        f.btnProcess.PerformClick()
        Pump()
        Assert.EndsWith("เสร็จสิ้น", LastMessage())
        Assert.True(f.IsDisposed)
    End Sub

    ''' <summary>Asset Management > Special Asset Management, with the asset code typed in.</summary>
    Private Function OpenAM03(code As String) As Global.ASSET_MANAGER.AM03
        ClickMenu("mnuAM03")
        Dim f = Open(Of Global.ASSET_MANAGER.AM03)()
        TypeIn(f.tbxAssetCode, code, f.tbxBuyDate)
        Return f
    End Function

    ''' <summary>Types into a box and moves on to another, as a user does (the box's Leave runs).</summary>
    Private Sub TypeIn(box As Control, text As String, nextBox As Control)
        box.Focus()
        box.Text = text
        nextBox.Focus()
        Pump()
    End Sub

End Class
