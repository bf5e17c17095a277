<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.menuBarManager = New DevExpress.XtraBars.BarManager(Me.components)
        Me.mnuMain = New DevExpress.XtraBars.Bar
        Me.mnuFile = New DevExpress.XtraBars.BarSubItem
        Me.mnuLogOut = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAstMng = New DevExpress.XtraBars.BarSubItem
        Me.mnuAssetMngr = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAM02 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAM03 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAM04 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuTRANSFER = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAM05 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAM06 = New DevExpress.XtraBars.BarButtonItem
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem
        Me.mnuAR001 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR002 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR003 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR004 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR004B = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR005 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR006 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAR007 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuMstrData = New DevExpress.XtraBars.BarSubItem
        Me.mnuTypeMng = New DevExpress.XtraBars.BarButtonItem
        Me.mnuGroupMng = New DevExpress.XtraBars.BarButtonItem
        Me.mnuLocMng = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAstUserMng = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSysUserMng = New DevExpress.XtraBars.BarButtonItem
        Me.mnuTools = New DevExpress.XtraBars.BarSubItem
        Me.mnuOptions = New DevExpress.XtraBars.BarButtonItem
        Me.mnuClearDB = New DevExpress.XtraBars.BarButtonItem
        Me.mnuSP03 = New DevExpress.XtraBars.BarButtonItem
        Me.S = New DevExpress.XtraBars.BarSubItem
        Me.mnuAST01 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST01_OFFLINE = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST02 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST03 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST04 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST05 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST06 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST07 = New DevExpress.XtraBars.BarButtonItem
        Me.mnuAST08 = New DevExpress.XtraBars.BarButtonItem
        Me.BarStaticItem3 = New DevExpress.XtraBars.BarStaticItem
        Me.Bar3 = New DevExpress.XtraBars.Bar
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem
        Me.lblStatus = New DevExpress.XtraBars.BarStaticItem
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem
        Me.BarMdiChildrenListItem1 = New DevExpress.XtraBars.BarMdiChildrenListItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.smallImgCol = New DevExpress.Utils.ImageCollection(Me.components)
        Me.mnuHelp = New DevExpress.XtraBars.BarSubItem
        Me.mnuAbout = New DevExpress.XtraBars.BarButtonItem
        Me.BarListItem1 = New DevExpress.XtraBars.BarListItem
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem
        Me.mainLF = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.largeImgCol = New DevExpress.Utils.ImageCollection(Me.components)
        CType(Me.menuBarManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.smallImgCol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.largeImgCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuBarManager
        '
        Me.menuBarManager.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.mnuMain, Me.Bar3})
        Me.menuBarManager.DockControls.Add(Me.barDockControlTop)
        Me.menuBarManager.DockControls.Add(Me.barDockControlBottom)
        Me.menuBarManager.DockControls.Add(Me.barDockControlLeft)
        Me.menuBarManager.DockControls.Add(Me.barDockControlRight)
        Me.menuBarManager.Form = Me
        Me.menuBarManager.Images = Me.smallImgCol
        Me.menuBarManager.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.mnuFile, Me.mnuAstMng, Me.mnuMstrData, Me.mnuHelp, Me.mnuTools, Me.mnuAssetMngr, Me.BarListItem1, Me.lblStatus, Me.mnuTypeMng, Me.mnuGroupMng, Me.mnuLocMng, Me.mnuAstUserMng, Me.BarStaticItem1, Me.BarMdiChildrenListItem1, Me.mnuLogOut, Me.BarStaticItem2, Me.mnuSysUserMng, Me.mnuOptions, Me.mnuAbout, Me.BarButtonItem2, Me.BarButtonItem3, Me.mnuAM02, Me.BarSubItem1, Me.mnuAR001, Me.mnuAR002, Me.mnuAM03, Me.mnuAM04, Me.mnuTRANSFER, Me.mnuAM05, Me.mnuAR003, Me.mnuClearDB, Me.mnuSP03, Me.mnuAR004, Me.mnuAR005, Me.mnuAR006, Me.mnuAR007, Me.mnuAR004B, Me.BarStaticItem3, Me.S, Me.mnuAST01, Me.mnuAST02, Me.mnuAST03, Me.mnuAST04, Me.mnuAST05, Me.mnuAM06, Me.mnuAST06, Me.mnuAST07, Me.mnuAST01_OFFLINE, Me.mnuAST08})
        Me.menuBarManager.MainMenu = Me.mnuMain
        Me.menuBarManager.MaxItemId = 60
        Me.menuBarManager.StatusBar = Me.Bar3
        '
        'mnuMain
        '
        Me.mnuMain.BarName = "Custom 3"
        Me.mnuMain.DockCol = 0
        Me.mnuMain.DockRow = 0
        Me.mnuMain.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.mnuMain.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAstMng), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuMstrData), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTools), New DevExpress.XtraBars.LinkPersistInfo(Me.S), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHelp), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem3, True)})
        Me.mnuMain.OptionsBar.AllowQuickCustomization = False
        Me.mnuMain.OptionsBar.DisableCustomization = True
        Me.mnuMain.OptionsBar.DrawDragBorder = False
        Me.mnuMain.OptionsBar.MultiLine = True
        Me.mnuMain.OptionsBar.UseWholeRow = True
        Me.mnuMain.Text = "Custom 3"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = " &File "
        Me.mnuFile.Id = 1
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLogOut)})
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuLogOut
        '
        Me.mnuLogOut.Caption = "Log Out"
        Me.mnuLogOut.Id = 18
        Me.mnuLogOut.ImageIndex = 0
        Me.mnuLogOut.Name = "mnuLogOut"
        '
        'mnuAstMng
        '
        Me.mnuAstMng.Caption = " &Asset Management "
        Me.mnuAstMng.Id = 4
        Me.mnuAstMng.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAssetMngr), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAM02), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAM03), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAM04), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTRANSFER), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAM05), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAM06)})
        Me.mnuAstMng.Name = "mnuAstMng"
        '
        'mnuAssetMngr
        '
        Me.mnuAssetMngr.Caption = "Asset Manager"
        Me.mnuAssetMngr.Id = 8
        Me.mnuAssetMngr.ImageIndex = 10
        Me.mnuAssetMngr.Name = "mnuAssetMngr"
        '
        'mnuAM02
        '
        Me.mnuAM02.Caption = "Depreciation Processing"
        Me.mnuAM02.Id = 27
        Me.mnuAM02.ImageIndex = 11
        Me.mnuAM02.Name = "mnuAM02"
        '
        'mnuAM03
        '
        Me.mnuAM03.Caption = "Special Asset Management"
        Me.mnuAM03.Id = 33
        Me.mnuAM03.ImageIndex = 12
        Me.mnuAM03.Name = "mnuAM03"
        '
        'mnuAM04
        '
        Me.mnuAM04.Caption = "Asset Label System"
        Me.mnuAM04.Id = 34
        Me.mnuAM04.ImageIndex = 13
        Me.mnuAM04.Name = "mnuAM04"
        '
        'mnuTRANSFER
        '
        Me.mnuTRANSFER.Caption = "Old Asset Transfer System"
        Me.mnuTRANSFER.Id = 35
        Me.mnuTRANSFER.ImageIndex = 14
        Me.mnuTRANSFER.Name = "mnuTRANSFER"
        '
        'mnuAM05
        '
        Me.mnuAM05.Caption = "Asset Movement System"
        Me.mnuAM05.Id = 36
        Me.mnuAM05.ImageIndex = 15
        Me.mnuAM05.Name = "mnuAM05"
        '
        'mnuAM06
        '
        Me.mnuAM06.Caption = "Import Asset from Purchase"
        Me.mnuAM06.Id = 54
        Me.mnuAM06.Name = "mnuAM06"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Report"
        Me.BarSubItem1.Id = 30
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR001), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR002), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR003), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR004), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR004B), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR005), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR006), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAR007)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'mnuAR001
        '
        Me.mnuAR001.Caption = "AR001 Asset Depreciation Report by asset"
        Me.mnuAR001.Id = 31
        Me.mnuAR001.ImageIndex = 21
        Me.mnuAR001.Name = "mnuAR001"
        '
        'mnuAR002
        '
        Me.mnuAR002.Caption = "AR002 Asset Depreciation Report by group"
        Me.mnuAR002.Id = 32
        Me.mnuAR002.ImageIndex = 21
        Me.mnuAR002.Name = "mnuAR002"
        '
        'mnuAR003
        '
        Me.mnuAR003.Caption = "AR003 Asset Movement Report"
        Me.mnuAR003.Id = 37
        Me.mnuAR003.ImageIndex = 21
        Me.mnuAR003.Name = "mnuAR003"
        '
        'mnuAR004
        '
        Me.mnuAR004.Caption = "AR004 Asset Depreciation Report (Detailed)"
        Me.mnuAR004.Id = 40
        Me.mnuAR004.ImageIndex = 21
        Me.mnuAR004.Name = "mnuAR004"
        '
        'mnuAR004B
        '
        Me.mnuAR004B.Caption = "AR004B Asset Depreciation Report (Before assigned year)"
        Me.mnuAR004B.Id = 44
        Me.mnuAR004B.ImageIndex = 21
        Me.mnuAR004B.Name = "mnuAR004B"
        '
        'mnuAR005
        '
        Me.mnuAR005.Caption = "AR005 Asset Depreciation Report Month Summary"
        Me.mnuAR005.Id = 41
        Me.mnuAR005.ImageIndex = 21
        Me.mnuAR005.Name = "mnuAR005"
        '
        'mnuAR006
        '
        Me.mnuAR006.Caption = "AR006 New Asset Report"
        Me.mnuAR006.Id = 42
        Me.mnuAR006.ImageIndex = 21
        Me.mnuAR006.Name = "mnuAR006"
        '
        'mnuAR007
        '
        Me.mnuAR007.Caption = "AR007 Asset Depreciation Report Year Summary"
        Me.mnuAR007.Id = 43
        Me.mnuAR007.ImageIndex = 21
        Me.mnuAR007.Name = "mnuAR007"
        '
        'mnuMstrData
        '
        Me.mnuMstrData.Caption = " &Master Data "
        Me.mnuMstrData.Id = 5
        Me.mnuMstrData.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTypeMng), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuGroupMng), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLocMng), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAstUserMng), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSysUserMng)})
        Me.mnuMstrData.Name = "mnuMstrData"
        '
        'mnuTypeMng
        '
        Me.mnuTypeMng.Caption = "Type Management"
        Me.mnuTypeMng.Id = 12
        Me.mnuTypeMng.ImageIndex = 16
        Me.mnuTypeMng.Name = "mnuTypeMng"
        '
        'mnuGroupMng
        '
        Me.mnuGroupMng.Caption = "Group Management"
        Me.mnuGroupMng.Id = 13
        Me.mnuGroupMng.ImageIndex = 17
        Me.mnuGroupMng.Name = "mnuGroupMng"
        '
        'mnuLocMng
        '
        Me.mnuLocMng.Caption = "Location Management"
        Me.mnuLocMng.Id = 14
        Me.mnuLocMng.ImageIndex = 18
        Me.mnuLocMng.Name = "mnuLocMng"
        '
        'mnuAstUserMng
        '
        Me.mnuAstUserMng.Caption = "Asset User Management"
        Me.mnuAstUserMng.Id = 15
        Me.mnuAstUserMng.ImageIndex = 19
        Me.mnuAstUserMng.Name = "mnuAstUserMng"
        '
        'mnuSysUserMng
        '
        Me.mnuSysUserMng.Caption = "System User Management"
        Me.mnuSysUserMng.Id = 20
        Me.mnuSysUserMng.ImageIndex = 20
        Me.mnuSysUserMng.Name = "mnuSysUserMng"
        '
        'mnuTools
        '
        Me.mnuTools.Caption = " &Tools "
        Me.mnuTools.Id = 7
        Me.mnuTools.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOptions), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuClearDB), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuSP03)})
        Me.mnuTools.Name = "mnuTools"
        '
        'mnuOptions
        '
        Me.mnuOptions.Caption = "Options..."
        Me.mnuOptions.Id = 21
        Me.mnuOptions.ImageIndex = 1
        Me.mnuOptions.Name = "mnuOptions"
        '
        'mnuClearDB
        '
        Me.mnuClearDB.Caption = "Clear Database"
        Me.mnuClearDB.Id = 38
        Me.mnuClearDB.ImageIndex = 22
        Me.mnuClearDB.Name = "mnuClearDB"
        '
        'mnuSP03
        '
        Me.mnuSP03.Caption = "Unlock Login Status"
        Me.mnuSP03.Id = 39
        Me.mnuSP03.ImageIndex = 0
        Me.mnuSP03.Name = "mnuSP03"
        '
        'S
        '
        Me.S.Caption = "Asset Check Stock"
        Me.S.Id = 48
        Me.S.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST01), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST01_OFFLINE), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST02), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST03), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST04), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST05), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST06), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST07), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAST08)})
        Me.S.Name = "S"
        '
        'mnuAST01
        '
        Me.mnuAST01.Caption = "AST01 Check Asset"
        Me.mnuAST01.Id = 49
        Me.mnuAST01.Name = "mnuAST01"
        '
        'mnuAST01_OFFLINE
        '
        Me.mnuAST01_OFFLINE.Caption = "AST01_OFFLINE Check Asset Offline Version"
        Me.mnuAST01_OFFLINE.Id = 58
        Me.mnuAST01_OFFLINE.Name = "mnuAST01_OFFLINE"
        '
        'mnuAST02
        '
        Me.mnuAST02.Caption = "AST02 Asset Loss"
        Me.mnuAST02.Id = 50
        Me.mnuAST02.Name = "mnuAST02"
        '
        'mnuAST03
        '
        Me.mnuAST03.Caption = "AST03 Asset Gain"
        Me.mnuAST03.Id = 51
        Me.mnuAST03.Name = "mnuAST03"
        Me.mnuAST03.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuAST04
        '
        Me.mnuAST04.Caption = "AST04 Asset Wrong Department"
        Me.mnuAST04.Id = 52
        Me.mnuAST04.Name = "mnuAST04"
        Me.mnuAST04.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'mnuAST05
        '
        Me.mnuAST05.Caption = "AST05 Asset List"
        Me.mnuAST05.Id = 53
        Me.mnuAST05.Name = "mnuAST05"
        '
        'mnuAST06
        '
        Me.mnuAST06.Caption = "AST06 Asset Liss Lost Report"
        Me.mnuAST06.Id = 55
        Me.mnuAST06.Name = "mnuAST06"
        '
        'mnuAST07
        '
        Me.mnuAST07.Caption = "AST07 Asset Liss Lost (not group by type) report"
        Me.mnuAST07.Id = 56
        Me.mnuAST07.Name = "mnuAST07"
        '
        'mnuAST08
        '
        Me.mnuAST08.Caption = "AST08 Asset List With Left Value"
        Me.mnuAST08.Id = 59
        Me.mnuAST08.Name = "mnuAST08"
        '
        'BarStaticItem3
        '
        Me.BarStaticItem3.Caption = "Version : 1.0.0.98"
        Me.BarStaticItem3.Id = 47
        Me.BarStaticItem3.Name = "BarStaticItem3"
        Me.BarStaticItem3.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'Bar3
        '
        Me.Bar3.BarName = "Custom 4"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.lblStatus), New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarMdiChildrenListItem1)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Custom 4"
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Caption = "Log on info :"
        Me.BarStaticItem2.Id = 19
        Me.BarStaticItem2.Name = "BarStaticItem2"
        Me.BarStaticItem2.OwnFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.World)
        Me.BarStaticItem2.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem2.UseOwnFont = True
        '
        'lblStatus
        '
        Me.lblStatus.Caption = "Status"
        Me.lblStatus.Id = 11
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.BarStaticItem1.Id = 16
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.TextAlignment = System.Drawing.StringAlignment.Near
        Me.BarStaticItem1.Width = 32
        '
        'BarMdiChildrenListItem1
        '
        Me.BarMdiChildrenListItem1.Caption = "  Program List  "
        Me.BarMdiChildrenListItem1.Id = 17
        Me.BarMdiChildrenListItem1.Name = "BarMdiChildrenListItem1"
        '
        'smallImgCol
        '
        Me.smallImgCol.ImageSize = New System.Drawing.Size(22, 22)
        Me.smallImgCol.ImageStream = CType(resources.GetObject("smallImgCol.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'mnuHelp
        '
        Me.mnuHelp.Caption = " &Help "
        Me.mnuHelp.Id = 6
        Me.mnuHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAbout)})
        Me.mnuHelp.Name = "mnuHelp"
        '
        'mnuAbout
        '
        Me.mnuAbout.Caption = "About"
        Me.mnuAbout.Id = 22
        Me.mnuAbout.Name = "mnuAbout"
        '
        'BarListItem1
        '
        Me.BarListItem1.Caption = "Logon info."
        Me.BarListItem1.Id = 9
        Me.BarListItem1.Name = "BarListItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Add to favourite bar"
        Me.BarButtonItem2.Id = 24
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Test"
        Me.BarButtonItem3.Id = 25
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'largeImgCol
        '
        Me.largeImgCol.ImageSize = New System.Drawing.Size(32, 32)
        Me.largeImgCol.ImageStream = CType(resources.GetObject("largeImgCol.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(942, 666)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Asset Manager"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.menuBarManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.smallImgCol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.largeImgCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents menuBarManager As DevExpress.XtraBars.BarManager
    Friend WithEvents mnuMain As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents mnuFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAstMng As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuMstrData As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuTools As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAssetMngr As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mainLF As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents BarListItem1 As DevExpress.XtraBars.BarListItem
    Friend WithEvents lblStatus As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuTypeMng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuGroupMng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuLocMng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAstUserMng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarMdiChildrenListItem1 As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents mnuLogOut As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents smallImgCol As DevExpress.Utils.ImageCollection
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents mnuSysUserMng As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuOptions As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents largeImgCol As DevExpress.Utils.ImageCollection
    Friend WithEvents mnuAM02 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAR001 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR002 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAM03 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAM04 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuTRANSFER As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAM05 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR003 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuClearDB As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuSP03 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR004 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR005 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR006 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR007 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAR004B As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents S As DevExpress.XtraBars.BarSubItem
    Friend WithEvents mnuAST01 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST02 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST03 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST04 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST05 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAM06 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST06 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST07 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST01_OFFLINE As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuAST08 As DevExpress.XtraBars.BarButtonItem
End Class
