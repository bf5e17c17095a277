''' <summary>
''' The reports on MariaDB: report menu -> report window -> parameter values -> View, and the rows
''' the window then shows. Two assets: A001 (SL, price 12,001, scrap 1 EX, 200 a month from
''' March 2023) and A002 (SL, price 6,000 IN, 100 a month from July 2024).
''' </summary>
Public Class ReportTests
    Inherits ScreenTest

    ''' <summary>
    ''' The base constructor has already emptied the database, so these rows are all the data; Login
    ''' comes last so each test starts at main.
    ''' </summary>
    Public Sub New()
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_THA, TYPE_NAME_ENG) VALUES ('2', 'คอมพิวเตอร์', 'Computer')")
        Execute("INSERT INTO ASSET_GROUP (GROUP_ID, TYPE_ID, GROUP_NAME_THA, GROUP_NAME_ENG) VALUES ('21', '2', 'โน้ตบุ๊ก', 'Notebook'), ('22', '2', 'จอ', 'Monitor')")
        Execute("INSERT INTO ASSET_LOCATION (LOCATION_ID, LOCATION_NAME_THA, LOCATION_NAME_ENG) VALUES ('L1', 'บัญชี', 'Accounting'), ('L2', 'คลัง', 'Store')")
        Execute("INSERT INTO ASSET_USER (USER_ID, USER_FIRSTNAME, USER_LASTNAME) VALUES ('U1', 'Somchai', 'Jaidee'), ('U2', 'Suda', 'Rakdee'), ('U3', 'Anan', 'Boonma')")
        ' Linking ADMIN to U3 is what makes SUBMIT_BY in AR003 read Anan Boonma, since both
        ' movements are recorded under USER_ID ADMIN.
        Execute("UPDATE ASSET_SYSTEM_USER SET ASSET_USER_ID = 'U3' WHERE USER_ID = 'ADMIN'")
        ' A002 alone is in group 22, which the AR002 filter relies on.
        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_TYPE, ASSET_GROUP, ASSET_LOCATION, MODEL_THA, MODEL_ENG, QTY, BUY_PRICE, CAL_PRICE, BUY_DATE, LIFE, EXPIRE_DATE, STATUS) VALUES " &
                "('A001', '2', '21', 'L2', 'โน้ตบุ๊ก', 'Notebook', 1, 12001, 12001, '2023-03-15', 5, '2028-03-15', '0'), " &
                "('A002', '2', '22', 'L1', 'จอ', 'Monitor', 1, 6000, 6000, '2024-07-01', 5, '2029-07-01', '0')")
        ' DEPRE_TOTAL matches the history: 2000 + 2400 = 4400 and 600; 12001 less A001's scrap
        ' value 1 gives AR001's 12000.
        Execute("INSERT INTO ASSET_DEPRE_INFO (ASSET_CODE, DEPRE_TYPE, DEPRE_RATE, DEPRE_DATE, DEPRE_TOTAL, DIV_FLAG, SCRAP_VALUE, SCRAP_FLAG) VALUES " &
                "('A001', 'SL', 20, '2024-12-31', 4400, 'M', 1, 'EX'), ('A002', 'SL', 20, '2024-12-31', 600, 'M', 0, 'IN')")
        ' With no January or February columns, ten months of 200 make 2000.
        Execute("INSERT INTO ASSET_DEPRE_HISTORY (ASSET_CODE, DEPRE_YEAR, CAL_PRICE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, ALL_DEPRE) VALUES " &
                "('A001', 2023, 12001, 200, 200, 200, 200, 200, 200, 200, 200, 200, 200, 2000)")
        Execute("INSERT INTO ASSET_DEPRE_HISTORY (ASSET_CODE, DEPRE_YEAR, CAL_PRICE, JAN_DEPRE, FEB_DEPRE, MAR_DEPRE, APR_DEPRE, MAY_DEPRE, JUN_DEPRE, JUL_DEPRE, AUG_DEPRE, SEP_DEPRE, OCT_DEPRE, NOV_DEPRE, DEC_DEPRE, ALL_DEPRE) VALUES " &
                "('A001', 2024, 12001, 200, 200, 200, 200, 200, 200, 200, 200, 200, 200, 200, 200, 2400), " &
                "('A002', 2024, 6000, 0, 0, 0, 0, 0, 0, 100, 100, 100, 100, 100, 100, 600)")
        ' Transfers on 2024-05-02 and 2024-06-10 let the AR003 date filter keep one row.
        Execute("INSERT INTO ASSET_MOVEMENT_HISTORY (ASSET_CODE, OLD_LOCATION, NEW_LOCATION, OLD_USER, NEW_USER, TRANSFER_DATE, USER_ID) VALUES " &
                "('A001', 'L1', 'L2', 'U1', 'U2', '2024-05-02', 'ADMIN'), ('A002', 'L2', 'L1', '-', 'U1', '2024-06-10', 'ADMIN')")
        Login()
    End Sub

    <Fact>
    Public Sub AR001ListsEachAssetYearWithItsAmounts()
        Dim rows = RunReport("mnuAR001").Rows
        Assert.Equal({"A001 2023", "A001 2024", "A002 2024"}, rows.Cast(Of DataRow).Select(Function(r) r("ASSET_CODE") & " " & r("DEPRE_YEAR")))
        ' ALL_DEPRE of the year, ACC_DEPRE of every year, PRE_DEPRE of the years before, NET_CAL_PRICE
        Assert.Equal({2000D, 4400D, 0D, 12000D}, Amounts(rows(0), "ALL_DEPRE", "ACC_DEPRE", "PRE_DEPRE", "NET_CAL_PRICE"))
        ' PRE_DEPRE 2000 is A001's 2023 total; ACC_DEPRE stays 4400 on both its rows.
        Assert.Equal({2400D, 4400D, 2000D, 12000D}, Amounts(rows(1), "ALL_DEPRE", "ACC_DEPRE", "PRE_DEPRE", "NET_CAL_PRICE"))
        Assert.Equal({600D, 600D, 0D, 6000D}, Amounts(rows(2), "ALL_DEPRE", "ACC_DEPRE", "PRE_DEPRE", "NET_CAL_PRICE"))
        Assert.Equal(200D, CDec(rows(1)("DEC_DEPRE")))
    End Sub

    <Fact>
    Public Sub AR002FiltersByGroup()
        Dim rows = RunReport("mnuAR002", "P_ASSET_GROUP", "22").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("A002", rows(0)("ASSET_CODE"))
        Assert.Equal("Monitor", rows(0)("ASSET_GROUP"))
    End Sub

    <Fact>
    Public Sub AR003ListsMovementsWithFullNamesAndFiltersByTransferDate()
        Dim rows = RunReport("mnuAR003").Rows
        Assert.Equal(2, rows.Count)
        ' Names are first and last name joined by a space; the date comes back day first.
        Assert.Equal({"A001", "Somchai Jaidee", "Suda Rakdee", "02/05/2024", "Anan Boonma"},
                     {"ASSET_CODE", "OLD_USER_FULLNAME", "NEW_USER_FULLNAME", "TRANSFER_DATE", "SUBMIT_BY"}.Select(Function(c) rows(0)(c).ToString))
        ' Closing the first window lets Open, which takes the first open window of the type, find
        ' the new one.
        Open(Of Global.ASSET_MANAGER.reportFormForMySQL)().Close()
        Pump()
        ' 10/6/2024 is read day first, matching only A002's transfer.
        rows = RunReport("mnuAR003", "P_TRANS_DATE", "10/6/2024").Rows
        Assert.Equal(1, rows.Count)
        Assert.Equal("A002", rows(0)("ASSET_CODE"))
    End Sub

    <Fact>
    Public Sub AR004GivesTheValueBeforeAndAfterTheYear()
        Dim rows = RunReport("mnuAR004", "P_DEPRE_YEAR", "2024").Rows
        ' For A001, 12001 - 2000 from 2023 = 10001 before 2024, and 10001 - 2400 = 7601 after it.
        Assert.Equal(2, rows.Count)
        ' ASSET_PRICE, AFTER_DEPRE (price - years before), TOTAL_DEPRE_THIS_YEAR, AFTER_DEPRE_THIS_YEAR
        Assert.Equal({12001D, 10001D, 2400D, 7601D}, Amounts(rows(0), "ASSET_PRICE", "AFTER_DEPRE", "TOTAL_DEPRE_THIS_YEAR", "AFTER_DEPRE_THIS_YEAR"))
        ' A002 has no year before 2024, so its value before the year is its full price.
        Assert.Equal({6000D, 6000D, 600D, 5400D}, Amounts(rows(1), "ASSET_PRICE", "AFTER_DEPRE", "TOTAL_DEPRE_THIS_YEAR", "AFTER_DEPRE_THIS_YEAR"))
        Assert.Equal("All Group", rows(0)("HEADER_ASSET_GROUP"))
    End Sub

    <Fact>
    Public Sub RequiredParameterLeftEmptyIsRefused()
        ' With P_DEPRE_YEAR unset View gives no table; the expected refusal keeps its double
        ' space.
        Assert.Null(RunReport("mnuAR004"))
        Assert.Equal("ต้องกรอกพารามิเตอร์  Depreciation year", LastMessage())
    End Sub

    ''' <summary>Opens the report from its menu, types the given (PARAM_ID, value) pairs into the
    ''' parameter grid, presses View and returns the table the report window shows.</summary>
    Private Function RunReport(ByVal menu As String, ByVal ParamArray values() As String) As DataTable
        ClickMenu(menu)
        Dim v = Find(Of Global.ASSET_MANAGER.reportViewerForMySQL)(Open(Of Global.ASSET_MANAGER.reportFormForMySQL)())
        ' values holds (PARAM_ID, value) pairs, so its length must be even and each PARAM_ID must
        ' match a paramTable row or Select(...)(0) throws.
        For i = 0 To values.Length - 1 Step 2
            v.paramTable.Select("PARAM_ID = '" & values(i) & "'")(0)("DEFAULT") = values(i + 1)
        Next
        v.btnView.PerformClick()
        Pump()
        ' The rows come from the first DataGridView inside the viewer; a source other than a
        ' DataTable fails the cast.
        Return CType(Find(Of DataGridView)(v.CrystalReportViewer1).DataSource, DataTable)
    End Function

    ''' <summary>
    ''' Depth first: a child that is not a T is searched before its next sibling; Nothing when no
    ''' match.
    ''' </summary>
    Private Function Find(Of T As Control)(ByVal parent As Control) As T
        For Each c As Control In parent.Controls
            Dim found = If(TypeOf c Is T, CType(c, T), Find(Of T)(c))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Values follow the order of the columns named; CDec throws on a DBNull cell.
    ''' </summary>
    Private Function Amounts(ByVal row As DataRow, ByVal ParamArray columns() As String) As Decimal()
        Return columns.Select(Function(c) CDec(row(c))).ToArray
    End Function

End Class
