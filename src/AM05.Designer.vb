<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM05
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
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnMove = New DevExpress.XtraEditors.SimpleButton
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.chkClear = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.tbxTransferDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.lkupUser = New DevExpress.XtraEditors.LookUpEdit
        Me.lkupLocation2 = New DevExpress.XtraEditors.LookUpEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.lblUserName = New DevExpress.XtraEditors.LabelControl
        Me.lblUserID = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.lblLocation = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.tbxRemark = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.tbxReference = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.tbxBuyDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.tbxModelEN = New DevExpress.XtraEditors.TextEdit
        Me.tbxModelTH = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAssetCode = New DevExpress.XtraEditors.TextEdit
        Me.assetGridCtl = New DevExpress.XtraGrid.GridControl
        Me.assetDS = New System.Data.DataSet
        Me.assetTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.DataColumn13 = New System.Data.DataColumn
        Me.DataColumn14 = New System.Data.DataColumn
        Me.DataColumn15 = New System.Data.DataColumn
        Me.DataColumn16 = New System.Data.DataColumn
        Me.DataColumn17 = New System.Data.DataColumn
        Me.DataColumn18 = New System.Data.DataColumn
        Me.DataColumn19 = New System.Data.DataColumn
        Me.DataColumn20 = New System.Data.DataColumn
        Me.DataColumn21 = New System.Data.DataColumn
        Me.DataColumn22 = New System.Data.DataColumn
        Me.DataColumn23 = New System.Data.DataColumn
        Me.DataColumn24 = New System.Data.DataColumn
        Me.DataColumn25 = New System.Data.DataColumn
        Me.DataColumn26 = New System.Data.DataColumn
        Me.DataColumn27 = New System.Data.DataColumn
        Me.DataColumn28 = New System.Data.DataColumn
        Me.DataColumn29 = New System.Data.DataColumn
        Me.DataColumn30 = New System.Data.DataColumn
        Me.DataColumn31 = New System.Data.DataColumn
        Me.DataColumn32 = New System.Data.DataColumn
        Me.DataColumn33 = New System.Data.DataColumn
        Me.DataColumn34 = New System.Data.DataColumn
        Me.DataColumn35 = New System.Data.DataColumn
        Me.DataColumn36 = New System.Data.DataColumn
        Me.DataColumn44 = New System.Data.DataColumn
        Me.DataColumn45 = New System.Data.DataColumn
        Me.DataColumn46 = New System.Data.DataColumn
        Me.typeTable = New System.Data.DataTable
        Me.DataColumn37 = New System.Data.DataColumn
        Me.DataColumn38 = New System.Data.DataColumn
        Me.groupTable = New System.Data.DataTable
        Me.DataColumn39 = New System.Data.DataColumn
        Me.DataColumn40 = New System.Data.DataColumn
        Me.DataColumn41 = New System.Data.DataColumn
        Me.locationTable = New System.Data.DataTable
        Me.DataColumn42 = New System.Data.DataColumn
        Me.DataColumn43 = New System.Data.DataColumn
        Me.userTable = New System.Data.DataTable
        Me.DataColumn47 = New System.Data.DataColumn
        Me.DataColumn48 = New System.Data.DataColumn
        Me.assetGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colASSET_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnFilter = New DevExpress.XtraEditors.SimpleButton
        Me.lkupLocation = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lkupGroup = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lkupType = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.chkClear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxTransferDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupLocation2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxModelEN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxModelTH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetGridCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.userTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.header
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LabelControl34)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(774, 60)
        Me.Panel1.TabIndex = 2
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(330, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "AM05 : Asset Movement System"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnMove)
        Me.PanelControl1.Controls.Add(Me.PictureEdit1)
        Me.PanelControl1.Controls.Add(Me.GroupControl2)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.assetGridCtl)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(774, 320)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnMove
        '
        Me.btnMove.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMove.Appearance.Options.UseFont = True
        Me.btnMove.Location = New System.Drawing.Point(679, 273)
        Me.btnMove.Name = "btnMove"
        Me.btnMove.Size = New System.Drawing.Size(90, 40)
        Me.btnMove.TabIndex = 8
        Me.btnMove.Text = "Move"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureEdit1.EditValue = My.Resources.Resources.transfer_big
        Me.PictureEdit1.Location = New System.Drawing.Point(351, 226)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Size = New System.Drawing.Size(97, 78)
        Me.PictureEdit1.TabIndex = 7
        '
        'GroupControl2
        '
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.chkClear)
        Me.GroupControl2.Controls.Add(Me.LabelControl14)
        Me.GroupControl2.Controls.Add(Me.tbxTransferDate)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.lkupUser)
        Me.GroupControl2.Controls.Add(Me.lkupLocation2)
        Me.GroupControl2.Location = New System.Drawing.Point(454, 215)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(219, 100)
        Me.GroupControl2.TabIndex = 6
        Me.GroupControl2.Text = "  Transfer to"
        '
        'chkClear
        '
        Me.chkClear.Location = New System.Drawing.Point(155, 51)
        Me.chkClear.Name = "chkClear"
        Me.chkClear.Properties.Caption = "Clear"
        Me.chkClear.Properties.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.chkClear.Size = New System.Drawing.Size(59, 19)
        Me.chkClear.TabIndex = 17
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(27, 79)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl14.TabIndex = 16
        Me.LabelControl14.Text = "Date :"
        '
        'tbxTransferDate
        '
        Me.tbxTransferDate.EnterMoveNextControl = True
        Me.tbxTransferDate.Location = New System.Drawing.Point(66, 75)
        Me.tbxTransferDate.Name = "tbxTransferDate"
        Me.tbxTransferDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxTransferDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxTransferDate.Properties.MaxLength = 10
        Me.tbxTransferDate.Size = New System.Drawing.Size(100, 20)
        ToolTipItem1.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.tbxTransferDate.SuperTip = SuperToolTip1
        Me.tbxTransferDate.TabIndex = 15
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(12, 54)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl13.TabIndex = 14
        Me.LabelControl13.Text = "User ID :"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(6, 29)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl10.TabIndex = 12
        Me.LabelControl10.Text = "Location :"
        '
        'lkupUser
        '
        Me.lkupUser.EnterMoveNextControl = True
        Me.lkupUser.Location = New System.Drawing.Point(66, 51)
        Me.lkupUser.Name = "lkupUser"
        Me.lkupUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupUser.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("USER_ID", "User ID", 50), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("USER_FULLNAME", "Fullname", 120)})
        Me.lkupUser.Size = New System.Drawing.Size(83, 20)
        Me.lkupUser.TabIndex = 5
        '
        'lkupLocation2
        '
        Me.lkupLocation2.EnterMoveNextControl = True
        Me.lkupLocation2.Location = New System.Drawing.Point(66, 26)
        Me.lkupLocation2.Name = "lkupLocation2"
        Me.lkupLocation2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupLocation2.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_NAME_ENG", "Name", 120)})
        Me.lkupLocation2.Properties.NullText = ""
        Me.lkupLocation2.Size = New System.Drawing.Size(83, 20)
        Me.lkupLocation2.TabIndex = 4
        '
        'GroupControl1
        '
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.lblUserName)
        Me.GroupControl1.Controls.Add(Me.lblUserID)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.lblLocation)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(163, 213)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(182, 100)
        Me.GroupControl1.TabIndex = 5
        Me.GroupControl1.Text = "  Present Status"
        '
        'lblUserName
        '
        Me.lblUserName.Location = New System.Drawing.Point(9, 80)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(18, 13)
        Me.lblUserName.TabIndex = 15
        Me.lblUserName.Text = "xxx"
        '
        'lblUserID
        '
        Me.lblUserID.Location = New System.Drawing.Point(63, 62)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(18, 13)
        Me.lblUserID.TabIndex = 14
        Me.lblUserID.Text = "xxx"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(9, 62)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl8.TabIndex = 13
        Me.LabelControl8.Text = "User ID :"
        '
        'lblLocation
        '
        Me.lblLocation.Location = New System.Drawing.Point(9, 43)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(18, 13)
        Me.lblLocation.TabIndex = 12
        Me.lblLocation.Text = "xxx"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(9, 26)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl2.TabIndex = 11
        Me.LabelControl2.Text = "Location :"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.tbxRemark)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.tbxReference)
        Me.PanelControl2.Controls.Add(Me.LabelControl11)
        Me.PanelControl2.Controls.Add(Me.tbxBuyDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Controls.Add(Me.tbxModelEN)
        Me.PanelControl2.Controls.Add(Me.tbxModelTH)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.tbxAssetCode)
        Me.PanelControl2.Location = New System.Drawing.Point(163, 36)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(606, 170)
        Me.PanelControl2.TabIndex = 4
        Me.PanelControl2.Text = "PanelControl2"
        '
        'tbxRemark
        '
        Me.tbxRemark.Enabled = False
        Me.tbxRemark.EnterMoveNextControl = True
        Me.tbxRemark.Location = New System.Drawing.Point(94, 142)
        Me.tbxRemark.Name = "tbxRemark"
        Me.tbxRemark.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxRemark.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxRemark.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxRemark.Properties.MaxLength = 255
        Me.tbxRemark.Size = New System.Drawing.Size(427, 20)
        ToolTipItem2.Text = "อักษรหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.tbxRemark.SuperTip = SuperToolTip2
        Me.tbxRemark.TabIndex = 15
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(37, 145)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl12.TabIndex = 17
        Me.LabelControl12.Text = "Remark :"
        '
        'tbxReference
        '
        Me.tbxReference.Enabled = False
        Me.tbxReference.EnterMoveNextControl = True
        Me.tbxReference.Location = New System.Drawing.Point(94, 116)
        Me.tbxReference.Name = "tbxReference"
        Me.tbxReference.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxReference.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxReference.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxReference.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxReference.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxReference.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxReference.Properties.MaxLength = 255
        Me.tbxReference.Size = New System.Drawing.Size(427, 20)
        ToolTipItem3.Text = "อักษรหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.tbxReference.SuperTip = SuperToolTip3
        Me.tbxReference.TabIndex = 14
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(24, 120)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl11.TabIndex = 16
        Me.LabelControl11.Text = "Reference :"
        '
        'tbxBuyDate
        '
        Me.tbxBuyDate.Enabled = False
        Me.tbxBuyDate.EnterMoveNextControl = True
        Me.tbxBuyDate.Location = New System.Drawing.Point(94, 90)
        Me.tbxBuyDate.Name = "tbxBuyDate"
        Me.tbxBuyDate.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxBuyDate.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxBuyDate.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxBuyDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxBuyDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBuyDate.Properties.MaxLength = 10
        Me.tbxBuyDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem4.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.tbxBuyDate.SuperTip = SuperToolTip4
        Me.tbxBuyDate.TabIndex = 9
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(32, 93)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl9.TabIndex = 10
        Me.LabelControl9.Text = "Buy date :"
        '
        'tbxModelEN
        '
        Me.tbxModelEN.Enabled = False
        Me.tbxModelEN.EnterMoveNextControl = True
        Me.tbxModelEN.Location = New System.Drawing.Point(94, 64)
        Me.tbxModelEN.Name = "tbxModelEN"
        Me.tbxModelEN.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxModelEN.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxModelEN.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxModelEN.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxModelEN.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxModelEN.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxModelEN.Properties.MaxLength = 255
        Me.tbxModelEN.Size = New System.Drawing.Size(427, 20)
        ToolTipItem5.Text = "อักษรอังกฤษหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร "
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.tbxModelEN.SuperTip = SuperToolTip5
        Me.tbxModelEN.TabIndex = 7
        '
        'tbxModelTH
        '
        Me.tbxModelTH.Enabled = False
        Me.tbxModelTH.EnterMoveNextControl = True
        Me.tbxModelTH.Location = New System.Drawing.Point(94, 38)
        Me.tbxModelTH.Name = "tbxModelTH"
        Me.tbxModelTH.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxModelTH.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxModelTH.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxModelTH.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxModelTH.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxModelTH.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxModelTH.Properties.MaxLength = 255
        Me.tbxModelTH.Size = New System.Drawing.Size(427, 20)
        ToolTipItem6.Text = "อักษรไทยหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร "
        SuperToolTip6.Items.Add(ToolTipItem6)
        Me.tbxModelTH.SuperTip = SuperToolTip6
        Me.tbxModelTH.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(14, 67)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl7.TabIndex = 8
        Me.LabelControl7.Text = "Model (ENG) :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(12, 41)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl6.TabIndex = 6
        Me.LabelControl6.Text = "Model (THA) :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(14, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(102, 19)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Asset Code : "
        '
        'tbxAssetCode
        '
        Me.tbxAssetCode.EditValue = ""
        Me.tbxAssetCode.EnterMoveNextControl = True
        Me.tbxAssetCode.Location = New System.Drawing.Point(122, 7)
        Me.tbxAssetCode.Name = "tbxAssetCode"
        Me.tbxAssetCode.Properties.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetCode.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetCode.Size = New System.Drawing.Size(174, 25)
        Me.tbxAssetCode.TabIndex = 3
        '
        'assetGridCtl
        '
        Me.assetGridCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.assetGridCtl.DataMember = "assetTable"
        Me.assetGridCtl.DataSource = Me.assetDS
        Me.assetGridCtl.EmbeddedNavigator.Name = ""
        Me.assetGridCtl.Location = New System.Drawing.Point(5, 36)
        Me.assetGridCtl.MainView = Me.assetGridView
        Me.assetGridCtl.Name = "assetGridCtl"
        Me.assetGridCtl.Size = New System.Drawing.Size(152, 279)
        Me.assetGridCtl.TabIndex = 2
        Me.assetGridCtl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.assetGridView})
        '
        'assetDS
        '
        Me.assetDS.DataSetName = "NewDataSet"
        Me.assetDS.Tables.AddRange(New System.Data.DataTable() {Me.assetTable, Me.typeTable, Me.groupTable, Me.locationTable, Me.userTable})
        '
        'assetTable
        '
        Me.assetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46})
        Me.assetTable.TableName = "assetTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ASSET_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ASSET_TYPE"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "ASSET_GROUP"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ASSET_LOCATION"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "RESP_USER_ID"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "AC_CODE"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "AC_CODE_DEPRE"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "AC_CODE_ACC"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "PURCHASE_CODE"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "MODEL_THA"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "MODEL_ENG"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "QTY"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "BUY_PRICE"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "CAL_PRICE"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "BUY_DATE"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "LIFE"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "EXPIRE_DATE"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "REFERENCE"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "REMARK"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "IMAGE"
        Me.DataColumn20.DataType = GetType(Byte())
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "STATUS"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "STATUS_DATE"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "STATUS_DETAIL"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "INSTALL_DATE"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "CANCEL_FLAG"
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "OLD_ASSET_CODE"
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "DEPRE_TYPE"
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "DEPRE_RATE"
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "DEPRE_DATE"
        '
        'DataColumn30
        '
        Me.DataColumn30.ColumnName = "DEPRE_TOTAL"
        '
        'DataColumn31
        '
        Me.DataColumn31.ColumnName = "DIV_FLAG"
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = "SCRAP_VALUE"
        '
        'DataColumn33
        '
        Me.DataColumn33.ColumnName = "SCRAP_FLAG"
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = "TRANS_FLAG"
        '
        'DataColumn35
        '
        Me.DataColumn35.ColumnName = "USER_ID"
        '
        'DataColumn36
        '
        Me.DataColumn36.ColumnName = "UPDATE_TIME"
        '
        'DataColumn44
        '
        Me.DataColumn44.ColumnName = "AC_CODE_NAME"
        '
        'DataColumn45
        '
        Me.DataColumn45.ColumnName = "AC_CODE_DEPRE_NAME"
        '
        'DataColumn46
        '
        Me.DataColumn46.ColumnName = "AC_CODE_ACC_NAME"
        '
        'typeTable
        '
        Me.typeTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn37, Me.DataColumn38})
        Me.typeTable.TableName = "typeTable"
        '
        'DataColumn37
        '
        Me.DataColumn37.ColumnName = "TYPE_ID"
        '
        'DataColumn38
        '
        Me.DataColumn38.ColumnName = "TYPE_NAME_ENG"
        '
        'groupTable
        '
        Me.groupTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn39, Me.DataColumn40, Me.DataColumn41})
        Me.groupTable.TableName = "groupTable"
        '
        'DataColumn39
        '
        Me.DataColumn39.ColumnName = "GROUP_ID"
        '
        'DataColumn40
        '
        Me.DataColumn40.ColumnName = "TYPE_ID"
        '
        'DataColumn41
        '
        Me.DataColumn41.ColumnName = "GROUP_NAME_ENG"
        '
        'locationTable
        '
        Me.locationTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn42, Me.DataColumn43})
        Me.locationTable.TableName = "locationTable"
        '
        'DataColumn42
        '
        Me.DataColumn42.ColumnName = "LOCATION_ID"
        '
        'DataColumn43
        '
        Me.DataColumn43.ColumnName = "LOCATION_NAME_ENG"
        '
        'userTable
        '
        Me.userTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn47, Me.DataColumn48})
        Me.userTable.TableName = "userTable"
        '
        'DataColumn47
        '
        Me.DataColumn47.ColumnName = "USER_ID"
        '
        'DataColumn48
        '
        Me.DataColumn48.ColumnName = "USER_FULLNAME"
        '
        'assetGridView
        '
        Me.assetGridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.assetGridView.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.assetGridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.assetGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.assetGridView.Appearance.FocusedCell.Options.UseFont = True
        Me.assetGridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.assetGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colASSET_CODE})
        Me.assetGridView.GridControl = Me.assetGridCtl
        Me.assetGridView.Name = "assetGridView"
        Me.assetGridView.OptionsBehavior.Editable = False
        Me.assetGridView.OptionsCustomization.AllowColumnMoving = False
        Me.assetGridView.OptionsView.ShowDetailButtons = False
        Me.assetGridView.OptionsView.ShowGroupPanel = False
        Me.assetGridView.OptionsView.ShowIndicator = False
        Me.assetGridView.OptionsView.ShowPreviewLines = False
        '
        'colASSET_CODE
        '
        Me.colASSET_CODE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colASSET_CODE.AppearanceHeader.Options.UseFont = True
        Me.colASSET_CODE.AppearanceHeader.Options.UseTextOptions = True
        Me.colASSET_CODE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colASSET_CODE.Caption = "Asset Code"
        Me.colASSET_CODE.FieldName = "ASSET_CODE"
        Me.colASSET_CODE.Name = "colASSET_CODE"
        Me.colASSET_CODE.Visible = True
        Me.colASSET_CODE.VisibleIndex = 0
        Me.colASSET_CODE.Width = 121
        '
        'PanelControl3
        '
        Me.PanelControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl3.Controls.Add(Me.btnFilter)
        Me.PanelControl3.Controls.Add(Me.lkupLocation)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.lkupGroup)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.lkupType)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Location = New System.Drawing.Point(5, 6)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(764, 27)
        Me.PanelControl3.TabIndex = 1
        Me.PanelControl3.Text = "PanelControl3"
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Location = New System.Drawing.Point(684, 2)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 4
        Me.btnFilter.Text = "  Filter  "
        '
        'lkupLocation
        '
        Me.lkupLocation.EnterMoveNextControl = True
        Me.lkupLocation.Location = New System.Drawing.Point(421, 4)
        Me.lkupLocation.Name = "lkupLocation"
        Me.lkupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupLocation.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_NAME_ENG", "Name", 120)})
        Me.lkupLocation.Properties.NullText = ""
        Me.lkupLocation.Size = New System.Drawing.Size(100, 20)
        Me.lkupLocation.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(364, 6)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl5.TabIndex = 4
        Me.LabelControl5.Text = "Location :"
        '
        'lkupGroup
        '
        Me.lkupGroup.EnterMoveNextControl = True
        Me.lkupGroup.Location = New System.Drawing.Point(229, 4)
        Me.lkupGroup.Name = "lkupGroup"
        Me.lkupGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_NAME_ENG", "Name", 120)})
        Me.lkupGroup.Properties.NullText = ""
        Me.lkupGroup.Size = New System.Drawing.Size(100, 20)
        Me.lkupGroup.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(183, 6)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl4.TabIndex = 2
        Me.LabelControl4.Text = "Group :"
        '
        'lkupType
        '
        Me.lkupType.EnterMoveNextControl = True
        Me.lkupType.Location = New System.Drawing.Point(50, 4)
        Me.lkupType.Name = "lkupType"
        Me.lkupType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupType.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_NAME_ENG", "Name (ENG)", 90)})
        Me.lkupType.Properties.NullText = ""
        Me.lkupType.Size = New System.Drawing.Size(100, 20)
        Me.lkupType.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(10, 6)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Type :"
        '
        'AM05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 380)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM05 - Asset Movement System"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.chkClear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxTransferDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupLocation2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxModelEN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxModelTH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetGridCtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.userTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents assetDS As System.Data.DataSet
    Friend WithEvents assetTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents DataColumn33 As System.Data.DataColumn
    Friend WithEvents DataColumn34 As System.Data.DataColumn
    Friend WithEvents DataColumn35 As System.Data.DataColumn
    Friend WithEvents DataColumn36 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents typeTable As System.Data.DataTable
    Friend WithEvents DataColumn37 As System.Data.DataColumn
    Friend WithEvents DataColumn38 As System.Data.DataColumn
    Friend WithEvents groupTable As System.Data.DataTable
    Friend WithEvents DataColumn39 As System.Data.DataColumn
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents locationTable As System.Data.DataTable
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lkupLocation As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lkupGroup As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lkupType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents assetGridCtl As DevExpress.XtraGrid.GridControl
    Friend WithEvents assetGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colASSET_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tbxAssetCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxModelEN As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxModelTH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxBuyDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxRemark As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxReference As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lkupUser As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lkupLocation2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lblUserName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblUserID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLocation As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents userTable As System.Data.DataTable
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents btnMove As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxTransferDate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkClear As DevExpress.XtraEditors.CheckEdit

End Class
