Imports System.Reflection
Imports ASSET_MANAGER

''' <summary>Master data, system users, options and tools, through main's menu on MariaDB.</summary>
Public Class MasterDataTests
    Inherits ScreenTest

    ''' <summary>Types the values into the fields, in order, then clicks the button.</summary>
    Private Sub Enter(ByVal button As Button, ByVal fields() As Control, ByVal ParamArray values() As String)
        ' Values are matched to fields by position, so there must be at least as many values as
        ' fields. Text is set directly, so no field's Leave handler runs.
        For i = 0 To fields.Length - 1
            fields(i).Text = values(i)
        Next
        button.PerformClick()
        Pump()
    End Sub

    ''' <summary>Leaves the field, as moving to the next one does.</summary>
    Private Sub LeaveField(ByVal c As Control)
        ' The method is looked up from the control's runtime type. Because OnLeave is protected on
        ' Control, it is still found for any control passed in.
        c.GetType.GetMethod("OnLeave", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
        Pump()
    End Sub

    ''' <summary>main's menu entry of that name (Mono's Items.Find does not look into drop-downs).</summary>
    Private Function MenuItem(ByVal name As String, Optional ByVal items As ToolStripItemCollection = Nothing) As ToolStripItem
        ' Searches depth first: each item's own name is checked before its drop-down is searched,
        ' and the first match wins. Returns Nothing when no item has that name.
        For Each it As ToolStripItem In If(items, Forms.main.MainMenuStrip.Items)
            Dim sub_ = TryCast(it, ToolStripDropDownItem)
            Dim found = If(it.Name = name, it, If(sub_ Is Nothing, Nothing, MenuItem(name, sub_.DropDownItems)))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    Private Function Count(ByVal table As String) As Integer
        ' The table name is joined straight into the SQL text; every call here passes a fixed
        ' name.
        Return CInt(Scalar("SELECT COUNT(*) FROM " & table))
    End Function

    <Fact>
    Public Sub TypesAreSavedAndATypeInUseIsKept()
        ' Login returns main. Main keeps mnuTypeMng disabled while MD01 is open and enables it
        ' again, along with mnuGroupMng, once the form closes.
        Dim m = Login()
        ClickMenu("mnuTypeMng")
        Dim f = Open(Of MD01)()
        Dim fields() As Control = {f.tbxTypeID, f.tbxTypeNameTHA, f.tbxTypeNameENG}
        Assert.False(m.mnuTypeMng.Enabled)
        ' An empty type ID is refused before anything is written.
        Enter(f.btnSave, fields, "", "ที่ดิน", "Land")
        Assert.Equal("กรุณากรอกรหัสประเภททรัพย์สิน", LastMessage())
        Enter(f.btnSave, fields, "1", "ที่ดิน", "Land")
        Enter(f.btnSave, fields, "2", "อาคาร", "Building")
        Enter(f.btnSave, fields, "3", "ยานพาหนะ", "Car")
        Assert.Equal("เพิ่มข้อมูลประเภททรัพย์สินเรียบร้อย", LastMessage())
        ' Saving an ID that already exists edits that row instead of adding one, so the table
        ' stays at three rows.
        Enter(f.btnSave, fields, "3", "ยานพาหนะ", "Vehicle")
        Assert.Equal("แก้ไขข้อมูลประเภททรัพย์สินเรียบร้อย", LastMessage())
        Assert.Equal(3, f.typeTable.Rows.Count)
        Assert.Equal("ยานพาหนะ", Scalar("SELECT TYPE_NAME_THA FROM ASSET_TYPE WHERE TYPE_ID = '3'"))

        ' Type 1 is now used by an asset and type 2 by a group. Deleting either is refused, and
        ' only type 3 goes, leaving 2 types.
        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_TYPE) VALUES ('10001-1', '1')")
        Execute("INSERT INTO ASSET_GROUP (GROUP_ID, TYPE_ID) VALUES ('201', '2')")
        Enter(f.btnDelete, fields, "1", "ที่ดิน", "Land")
        Assert.Contains("ยังมีทรัพย์สินอย่างน้อย 1 รายการ", LastMessage())
        Enter(f.btnDelete, fields, "2", "อาคาร", "Building")
        Assert.Contains("ยังมีกลุ่มทรัพย์สินอย่างน้อย 1 กลุ่ม", LastMessage())
        Enter(f.btnDelete, fields, "3", "ยานพาหนะ", "Vehicle")
        Assert.Equal("ลบข้อมูลประเภททรัพย์สินเรียบร้อย", LastMessage())
        Assert.Equal(2, Count("ASSET_TYPE"))
        f.Close()
        Pump()
        Assert.True(m.mnuTypeMng.Enabled AndAlso m.mnuGroupMng.Enabled)
    End Sub

    <Fact>
    Public Sub GroupsAreSavedAndListedByType()
        ' The types are inserted before the screen opens, so MD02 can offer them in its type
        ' lookup.
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID, TYPE_NAME_ENG) VALUES ('1', 'Land'), ('2', 'Building')")
        Login()
        ClickMenu("mnuGroupMng")
        Dim f = Open(Of MD02)()
        Dim fields() As Control = {f.tbxGroupID, f.tbxGroupNameTHA, f.tbxGroupNameENG}
        Enter(f.btnSave, fields, "101", "ที่ดินเปล่า", "Empty land")
        ' With no type chosen in the lookup, the save is refused even though every text field is
        ' filled.
        Assert.Equal("กรุณาเลือกประเภทของทรัพย์สิน", LastMessage())
        f.lkupType.EditValue = "1"
        Enter(f.btnSave, fields, "101", "ที่ดินเปล่า", "Empty land")
        Enter(f.btnSave, fields, "102", "ที่ดินสวน", "Garden")
        f.lkupType.EditValue = "2"
        Enter(f.btnSave, fields, "201", "สำนักงาน", "Office")
        Assert.Equal("เพิ่มข้อมูลกลุ่มทรัพย์สินเรียบร้อย", LastMessage())
        ' After a save the lookup keeps type 2 and the grid lists only that type's groups: 1 row.
        ' Filtering on type 1 gives 2 rows, and "All" gives 3.
        Assert.Equal("2", f.lkupType.Text)
        Assert.Equal(1, f.groupTable.Rows.Count)
        f.lkupType.EditValue = "1"
        f.btnFilter.PerformClick()
        Assert.Equal(2, f.groupTable.Rows.Count)
        f.lkupType.EditValue = "All"
        f.btnFilter.PerformClick()
        Assert.Equal(3, f.groupTable.Rows.Count)

        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_GROUP) VALUES ('10001-1', '101')")
        f.lkupType.EditValue = "1"
        Enter(f.btnDelete, fields, "101", "ที่ดินเปล่า", "Empty land")
        Assert.Contains("มีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในกลุ่มทรัพย์สิน", LastMessage())
        Enter(f.btnDelete, fields, "201", "สำนักงาน", "Office")
        ' Group 201 exists, but under type 2 while the lookup is on type 1. It is reported as not
        ' found, so the delete only looks for the group within the selected type.
        Assert.Equal("ไม่พบข้อมูลกลุ่มทรัพย์สินนี้ในระบบ", LastMessage())
        Enter(f.btnDelete, fields, "102", "ที่ดินสวน", "Garden")
        Assert.Equal("ลบข้อมูลกลุ่มทรัพย์สินเรียบร้อย", LastMessage())
        Assert.Equal(2, Count("ASSET_GROUP"))
    End Sub

    <Fact>
    Public Sub LocationsAreSavedAndALocationInUseIsKept()
        Login()
        ClickMenu("mnuLocMng")
        Dim f = Open(Of MD03)()
        Dim fields() As Control = {f.tbxLocID, f.tbxLocNameTHA, f.tbxLocNameENG}
        ' An empty Thai description is refused even when the ID and English name are filled.
        Enter(f.btnSave, fields, "L1", "", "Head office")
        Assert.Equal("กรุณากรอกคำอธิบายสถานที่ภาษาไทย", LastMessage())
        Enter(f.btnSave, fields, "L1", "สำนักงานใหญ่", "Head office")
        Enter(f.btnSave, fields, "L2", "คลังสินค้า", "Store")
        Enter(f.btnSave, fields, "L2", "คลังสินค้า", "Warehouse")
        Assert.Equal("แก้ไขข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย", LastMessage())
        ' The second save of L2 edited it, so two locations are listed.
        Assert.Equal(2, f.locationTable.Rows.Count)

        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE, ASSET_LOCATION) VALUES ('10001-1', 'L1')")
        Enter(f.btnDelete, fields, "L1", "สำนักงานใหญ่", "Head office")
        Assert.Contains("มีทรัพย์สินอย่างน้อย 1 รายการยังคงอยู่ในสถานที่เก็บทรัพย์สิน", LastMessage())
        Enter(f.btnDelete, fields, "L2", "คลังสินค้า", "Warehouse")
        Assert.Equal("ลบข้อมูลสถานที่เก็บทรัพย์สินเรียบร้อย", LastMessage())
        ' L1 is still used by an asset and is kept; L2 is deleted. Scalar reads the only row left.
        Assert.Equal("L1", Scalar("SELECT LOCATION_ID FROM ASSET_LOCATION"))
    End Sub

    <Fact>
    Public Sub AssetUsersAreSavedAndDeleted()
        Dim m = Login()
        ClickMenu("mnuAstUserMng")
        Dim f = Open(Of MD04)()
        Dim fields() As Control = {f.tbxUserID, f.tbxFirstname, f.tbxLastname, f.tbxDepartment, f.tbxPosition}
        ' An empty user ID is refused. Position may be empty, since A1 is saved with "".
        Enter(f.btnSave, fields, "", "สมชาย", "ใจดี", "IT", "")
        Assert.Equal("กรุณากรอกรหัสประจำตัวผู้ใช้ทรัพย์สิน", LastMessage())
        Enter(f.btnSave, fields, "A1", "สมชาย", "ใจดี", "IT", "")
        Enter(f.btnSave, fields, "A2", "Ann", "Lee", "Account", "Clerk")
        Enter(f.btnSave, fields, "A2", "Ann", "Lee", "Finance", "Clerk")
        Assert.Equal("แก้ไขข้อมูลผู้ใช้ทรัพย์สินเรียบร้อย", LastMessage())
        ' FULLNAME is the first name, a space, and the last name.
        Assert.Equal("Ann Lee", f.assetUserTable.Select("USER_ID = 'A2'")(0)("FULLNAME"))
        Enter(f.btnDelete, fields, "A9", "No", "One", "IT", "")
        Assert.Equal("ไม่พบข้อมูลผู้ใช้ทรัพย์สินดังกล่าวในระบบ", LastMessage())
        Enter(f.btnDelete, fields, "A1", "สมชาย", "ใจดี", "IT", "")
        Assert.Equal("ลบข้อมูลผู้ใช้ทรัพย์สินเรียบร้อย", LastMessage())
        ' Only A2 remains, carrying the department from its edit.
        Assert.Equal("Finance", Scalar("SELECT DEPARTMENT FROM ASSET_USER"))
        f.Close()
        Pump()
        Assert.True(m.mnuAstMng.Enabled AndAlso m.mnuAstUserMng.Enabled)
    End Sub

    ''' <summary>MD05 adds, edits and deletes logins, and opens SP01 to change a password.</summary>
    <Fact>
    Public Sub SystemUsersAreSavedAndTheirPasswordChanged()
        ' Each system login must link to an asset user that no other login has: U2 is refused on
        ' A1 once U1 holds it, and accepted on A2.
        Execute("INSERT INTO ASSET_USER (USER_ID, USER_FIRSTNAME, USER_LASTNAME) VALUES ('A1', 'Ann', 'Lee'), ('A2', 'Bob', 'Roe')")
        Dim m = Login()
        ClickMenu("mnuSysUserMng")
        Dim f = Open(Of MD05)()
        Dim add = Sub(user As String, pass As String, confirm As String, assetUser As String)
                      f.tbxUserID.Text = user
                      ' The ID box is left before the other fields are set, so its Leave handler
                      ' sees only the ID and the values typed afterwards are the ones saved.
                      LeaveField(f.tbxUserID)
                      f.lkupUser.EditValue = assetUser
                      f.lkupLevel.EditValue = "2"
                      Enter(f.btnSave, {f.tbxPassword, f.tbxPassConfirm, f.tbxEmail}, pass, confirm, user & "@example.com")
                  End Sub
        add("U1", "p1", "p2", "A1")
        Assert.Equal("รหัสผ่านและรหัสผ่านยืนยัน ไม่ตรงกัน", LastMessage())
        add("U1", "p1", "p1", "A1")
        Assert.Equal("เพิ่มข้อมูลผู้ใช้ระบบเรียบร้อย", LastMessage())
        add("U2", "p2", "p2", "A1")
        Assert.StartsWith("ระบบไม่สามารถเพิ่มข้อมูลผู้ใช้ระบบได้เนื่องจากข้อมูลผู้ใช้ทรัพย์สินดังกล่าว", LastMessage())
        add("U2", "p2", "p2", "A2")
        ' Three rows: U1, U2 and the ADMIN login that is already there.
        Assert.Equal(3, f.sysUserTable.Rows.Count)
        Assert.Equal("Bob Roe", f.sysUserTable.Select("USER_ID = 'U2'")(0)("FULLNAME"))

        f.tbxUserID.Text = "U1"
        LeaveField(f.tbxUserID)
        ' Leaving an existing ID loads that login and disables the password box. The save below
        ' then changes only the level, and the password stays p1.
        Assert.False(f.tbxPassword.Enabled)
        f.lkupLevel.EditValue = "1"
        f.btnSave.PerformClick()
        Pump()
        Assert.Equal("แก้ไขข้อมูลผู้ใช้ระบบเรียบร้อย", LastMessage())
        Assert.Equal("1", Scalar("SELECT LEVEL FROM ASSET_SYSTEM_USER WHERE USER_ID = 'U1'"))
        Assert.Equal("p1", Scalar("SELECT PASSWORD FROM ASSET_SYSTEM_USER WHERE USER_ID = 'U1'"))

        f.tbxUserID.Text = "U1"
        LeaveField(f.tbxUserID)
        ' SP01 opens for the loaded login and disables main until it closes.
        f.btnChangePass.PerformClick()
        Pump()
        Dim sp = Open(Of SP01)()
        Assert.False(m.Enabled)
        ' An empty confirmation is refused and the password is not changed.
        Enter(sp.btnSave, {sp.tbxPassword, sp.tbxPasswordConf}, "n1", "")
        Assert.Equal("กรุณากรอกยืนยันรหัสผ่านใหม่", LastMessage())
        Enter(sp.btnSave, {sp.tbxPassword, sp.tbxPasswordConf}, "n1", "n1")
        Assert.Equal("เปลี่ยนแปลงรหัสผ่านเรียบร้อย", LastMessage())
        Assert.Equal("n1", Scalar("SELECT PASSWORD FROM ASSET_SYSTEM_USER WHERE USER_ID = 'U1'"))
        Assert.True(m.Enabled)
        ' the first login, seeded without an asset user, changes its own password too
        f.tbxUserID.Text = "ADMIN"
        LeaveField(f.tbxUserID)
        f.btnChangePass.PerformClick()
        Pump()
        sp = Open(Of SP01)()
        Enter(sp.btnSave, {sp.tbxPassword, sp.tbxPasswordConf}, "a1", "a1")
        Assert.Equal("a1", Scalar("SELECT PASSWORD FROM ASSET_SYSTEM_USER WHERE USER_ID = 'ADMIN'"))

        ' LOGIN_FLAG '*' marks a login as open, so deleting U2 is refused. U1 is deleted, leaving
        ' ADMIN and U2: 2 rows.
        Execute("UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = '*' WHERE USER_ID = 'U2'")
        f.tbxUserID.Text = "U2"
        LeaveField(f.tbxUserID)
        f.btnDelete.PerformClick()
        Pump()
        Assert.Equal("ไม่สามารถลบข้อมูลผู้ใช้ระบบได้เนื่องจากผู้ใช้ระบบดังกล่าวได้ทำการล้อกอินอยู่", LastMessage())
        f.tbxUserID.Text = "U1"
        LeaveField(f.tbxUserID)
        f.btnDelete.PerformClick()
        Pump()
        Assert.Equal("ลบข้อมูลผู้ใช้ระบบเรียบร้อย", LastMessage())
        Assert.Equal(2, Count("ASSET_SYSTEM_USER"))
    End Sub

    <Fact>
    Public Sub UnlockClearsALoginLeftOpen()
        ' U1 has an open login ('*') and U2 has none.
        Execute("INSERT INTO ASSET_SYSTEM_USER (USER_ID, PASSWORD, LEVEL, LOGIN_FLAG) VALUES ('U1', 'p1', '2', '*'), ('U2', 'p2', '2', NULL)")
        Dim m = Login()
        ClickMenu("mnuSP03")
        Dim f = Open(Of SP03)()
        For Each user In {"XX", "U2", "U1"}
            f.tbxUserID.Text = user
            LeaveField(f.tbxUserID)
            f.btnSave.PerformClick()
            Pump()
        Next
        ' The messages must be exactly these three, in order: XX is unknown, U2 has nothing to
        ' clear, and U1's flag is cleared to NULL.
        Assert.Equal({"ไม่พบชื่อผู้ใช้งานนี้", "ชื่อผู้ใช้นี้ไม่มีสถานะการเข้าใช้ระบบค้างอยู่", "ปรับสถานะการเข้าสู่ระบบของผู้ใช้รหัส : U1 เรียบร้อยแล้ว"}, Messages)
        Assert.Null(Scalar("SELECT LOGIN_FLAG FROM ASSET_SYSTEM_USER WHERE USER_ID = 'U1'"))
        f.Close()
        Pump()
        Assert.True(m.mnuSP03.Enabled)
    End Sub

    ''' <summary>Options are kept in My.Settings and are the defaults of a new asset in AM01.</summary>
    <Fact>
    Public Sub OptionsAreSavedAndUsedByTheAssetScreen()
        Dim s = Global.ASSET_MANAGER.My.MySettings.Default
        ' These settings are saved outside the test database and would outlast the test. Their
        ' values are kept here and written back with Save in Finally, even if an assertion fails.
        Dim kept = {s.defDepreType, s.defCalcFlag, s.defScrapFlag, s.defScrapValue, s.selectedTheme}
        Try
            Dim m = Login()
            ClickMenu("mnuOptions")
            Dim f = Open(Of SP02)()
            ' SP02 disables both main and its menu entry while it is open.
            Assert.False(m.Enabled OrElse m.mnuOptions.Enabled)
            f.rdoDepreType.SelectedIndex = 1
            f.rdoClacFlag.SelectedIndex = 1
            f.rdoScrapFlag.SelectedIndex = 0
            f.tbxScrapValue.Text = "2.000"
            f.cmbTheme.SelectedIndex = 0
            f.btnOK.PerformClick()
            Pump()
            Assert.True(m.Enabled AndAlso m.mnuOptions.Enabled)
            ' The radio indexes are stored as the strings "1", "1", "0". Theme index 0 is stored
            ' as "Black" and applied at once to main's skin.
            Assert.Equal({"1", "1", "0", "2.000", "Black"}, {s.defDepreType, s.defCalcFlag, s.defScrapFlag, s.defScrapValue, s.selectedTheme})
            Assert.Equal("Black", m.mainLF.LookAndFeel.SkinName)

            ClickMenu("mnuAssetMngr")
            Dim am = Open(Of AM01)()
            ' A newly opened AM01 takes these saved values as its defaults.
            Assert.Equal({1, 1, 0}, {am.rdoDepreType.SelectedIndex, am.rdoClacFlag.SelectedIndex, am.rdoScrapFlag.SelectedIndex})
            Assert.Equal("2.000", am.tbxScrapValue.Text)
        Finally
            s.defDepreType = kept(0) : s.defCalcFlag = kept(1) : s.defScrapFlag = kept(2)
            s.defScrapValue = kept(3) : s.selectedTheme = kept(4)
            s.Save()
        End Try
    End Sub

    <Fact>
    Public Sub ClearDatabaseKeepsOnlyTheUsers()
        Execute("INSERT INTO ASSET_USER (USER_ID) VALUES ('A1')")
        Execute("INSERT INTO ASSET_TYPE (TYPE_ID) VALUES ('1')")
        Execute("INSERT INTO ASSET_GROUP (GROUP_ID, TYPE_ID) VALUES ('101', '1')")
        Execute("INSERT INTO ASSET_LOCATION (LOCATION_ID) VALUES ('L1')")
        Execute("INSERT INTO ASSET_ITEM (ASSET_CODE) VALUES ('10001-1')")
        Execute("INSERT INTO ASSET_DEPRE_INFO (ASSET_CODE) VALUES ('10001-1')")
        Execute("INSERT INTO ASSET_DEPRE_HISTORY (ASSET_CODE, DEPRE_YEAR) VALUES ('10001-1', 2024)")
        Execute("INSERT INTO ASSET_MOVEMENT_HISTORY (ASSET_CODE) VALUES ('10001-1')")
        Execute("INSERT INTO ASSET_DEPRE_MONTH_YEAR_HISTORY (DEPRE_MONTH, DEPRE_YEAR) VALUES (1, 2024)")
        Global.ASSET_MANAGER.My.MySettings.Default.mysqlServer = ""  ' a first run: main_Load comes before the log-in
        Login()
        ' Answer is the reply given to the confirmation. No leaves every table as it was, so the
        ' asset is still there.
        Answer = DialogResult.No
        ClickMenu("mnuClearDB")
        Assert.Equal(1, Count("ASSET_ITEM"))
        Answer = DialogResult.Yes
        ClickMenu("mnuClearDB")
        ' Yes empties all eight asset tables but keeps ASSET_USER and ASSET_SYSTEM_USER, so the
        ' login can still be used.
        Assert.Equal("ข้อมูลทั้งหมดถูกลบเรียบร้อยแล้ว  กรุณาเริ่มโปรแกรมใหม่อีกครั้ง", LastMessage())
        For Each t In {"ASSET_ITEM", "ASSET_DEPRE_INFO", "ASSET_DEPRE_HISTORY", "ASSET_MOVEMENT_HISTORY", "ASSET_DEPRE_MONTH_YEAR_HISTORY",
                       "ASSET_TYPE", "ASSET_GROUP", "ASSET_LOCATION"}
            Assert.Equal(0, Count(t))
        Next
        Assert.Equal(1, Count("ASSET_USER"))
        Assert.Equal(1, Count("ASSET_SYSTEM_USER"))
    End Sub

    <Fact>
    Public Sub AboutGivesMainBackWhenClosed()
        Dim m = Login()
        ClickMenu("mnuAbout")
        Dim f = Open(Of About)()
        ' About disables main and its own menu entry until it is closed.
        Assert.False(m.Enabled OrElse m.mnuAbout.Enabled)
        Assert.StartsWith("ASSETMANAGER" & vbCrLf & "Version : ", f.lblProduct.Text)
        f.Close()
        Pump()
        Assert.True(m.Enabled AndAlso m.mnuAbout.Enabled)
    End Sub

    <Fact>
    Public Sub ALevelTwoLoginSeesTheReducedMenu()
        Execute("INSERT INTO ASSET_SYSTEM_USER (USER_ID, PASSWORD, LEVEL) VALUES ('U2', 'p2', '2')")
        Login("U2", "p2")
        ' Available, not Enabled, is checked: these nine entries are hidden from a level 2 login,
        ' while the five below stay available. MenuItem returns Nothing for a name not on the
        ' menu, and the check would then throw.
        For Each hidden In {"mnuAM02", "mnuAM03", "mnuTypeMng", "mnuGroupMng", "mnuLocMng", "mnuAstUserMng", "mnuSysUserMng", "mnuClearDB", "mnuSP03"}
            Assert.False(MenuItem(hidden).Available, hidden)
        Next
        For Each kept In {"mnuAssetMngr", "mnuAM04", "mnuAM05", "mnuAR001", "mnuOptions"}
            Assert.True(MenuItem(kept).Available, kept)
        Next
    End Sub

End Class
