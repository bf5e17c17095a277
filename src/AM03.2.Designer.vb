Partial Class AM03
    Inherits System.Windows.Forms.Form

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
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.tbxAssetCode = New DevExpress.XtraEditors.TextEdit
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.tbxInstallDate = New DevExpress.XtraEditors.TextEdit
        Me.lblInstall = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.tbxNetCalcPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAccDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.tbxDepreDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.rdoClacFlag = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.rdoScrapFlag = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.tbxScrapValue = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.tbxDepreRate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.rdoDepreType = New DevExpress.XtraEditors.RadioGroup
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.tbxCalcPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.tbxBuyPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.tbxLife = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.tbxExpireDate = New DevExpress.XtraEditors.TextEdit
        Me.tbxBuyDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnProcess = New DevExpress.XtraEditors.SimpleButton
        Me.btnRollback = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.tbxEOYAMT = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.tbxBOYAMT = New DevExpress.XtraEditors.TextEdit
        Me.tbxAssetLeftValue = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit
        Me.tbxAccDepreValue = New DevExpress.XtraEditors.TextEdit
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit
        Me.btnHistorySave = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAllDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.tbxDecDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.tbxNovDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
        Me.tbxOctDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.tbxSepDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAugDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.tbxJulDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.tbxJunDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.tbxMayDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAprDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.tbxMarDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.tbxFebDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.tbxJanDepre = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.DataSet1 = New System.Data.DataSet
        Me.depreHistTable = New System.Data.DataTable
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
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colDEPRE_YEAR = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.tbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.tbxInstallDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxNetCalcPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoClacFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoScrapFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdoDepreType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxCalcPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.tbxEOYAMT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBOYAMT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetLeftValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccDepreValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAllDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDecDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxNovDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxOctDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxSepDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAugDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJulDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJunDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMayDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAprDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMarDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxFebDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJanDepre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.depreHistTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(704, 60)
        Me.Panel1.TabIndex = 0
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(309, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "AM03 : Asset Special Program"
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.tbxAssetCode)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(0, 62)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(704, 46)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'tbxAssetCode
        '
        Me.tbxAssetCode.EditValue = ""
        Me.tbxAssetCode.EnterMoveNextControl = True
        Me.tbxAssetCode.Location = New System.Drawing.Point(138, 8)
        Me.tbxAssetCode.Name = "tbxAssetCode"
        Me.tbxAssetCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetCode.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetCode.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxAssetCode.Size = New System.Drawing.Size(201, 29)
        Me.tbxAssetCode.TabIndex = 0
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.refresh_32
        Me.btnClear.Location = New System.Drawing.Point(600, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(100, 40)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 10)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(119, 23)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Asset Code :"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.tbxInstallDate)
        Me.PanelControl2.Controls.Add(Me.lblInstall)
        Me.PanelControl2.Controls.Add(Me.LabelControl36)
        Me.PanelControl2.Controls.Add(Me.LabelControl33)
        Me.PanelControl2.Controls.Add(Me.tbxNetCalcPrice)
        Me.PanelControl2.Controls.Add(Me.LabelControl27)
        Me.PanelControl2.Controls.Add(Me.tbxAccDepre)
        Me.PanelControl2.Controls.Add(Me.LabelControl26)
        Me.PanelControl2.Controls.Add(Me.tbxDepreDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl21)
        Me.PanelControl2.Controls.Add(Me.rdoClacFlag)
        Me.PanelControl2.Controls.Add(Me.LabelControl25)
        Me.PanelControl2.Controls.Add(Me.rdoScrapFlag)
        Me.PanelControl2.Controls.Add(Me.LabelControl24)
        Me.PanelControl2.Controls.Add(Me.LabelControl23)
        Me.PanelControl2.Controls.Add(Me.tbxScrapValue)
        Me.PanelControl2.Controls.Add(Me.LabelControl22)
        Me.PanelControl2.Controls.Add(Me.LabelControl20)
        Me.PanelControl2.Controls.Add(Me.tbxDepreRate)
        Me.PanelControl2.Controls.Add(Me.LabelControl19)
        Me.PanelControl2.Controls.Add(Me.rdoDepreType)
        Me.PanelControl2.Controls.Add(Me.LabelControl18)
        Me.PanelControl2.Controls.Add(Me.LabelControl17)
        Me.PanelControl2.Controls.Add(Me.tbxCalcPrice)
        Me.PanelControl2.Controls.Add(Me.LabelControl16)
        Me.PanelControl2.Controls.Add(Me.LabelControl15)
        Me.PanelControl2.Controls.Add(Me.tbxBuyPrice)
        Me.PanelControl2.Controls.Add(Me.LabelControl14)
        Me.PanelControl2.Controls.Add(Me.tbxLife)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.LabelControl10)
        Me.PanelControl2.Controls.Add(Me.tbxExpireDate)
        Me.PanelControl2.Controls.Add(Me.tbxBuyDate)
        Me.PanelControl2.Controls.Add(Me.LabelControl9)
        Me.PanelControl2.Location = New System.Drawing.Point(0, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(689, 315)
        Me.PanelControl2.TabIndex = 3
        Me.PanelControl2.Text = "PanelControl2"
        '
        'tbxInstallDate
        '
        Me.tbxInstallDate.EnterMoveNextControl = True
        Me.tbxInstallDate.Location = New System.Drawing.Point(419, 10)
        Me.tbxInstallDate.Name = "tbxInstallDate"
        Me.tbxInstallDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxInstallDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxInstallDate.Properties.MaxLength = 10
        Me.tbxInstallDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem1.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.tbxInstallDate.SuperTip = SuperToolTip1
        Me.tbxInstallDate.TabIndex = 1
        '
        'lblInstall
        '
        Me.lblInstall.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstall.Appearance.Options.UseFont = True
        Me.lblInstall.Location = New System.Drawing.Point(341, 13)
        Me.lblInstall.Name = "lblInstall"
        Me.lblInstall.Size = New System.Drawing.Size(71, 13)
        Me.lblInstall.TabIndex = 62
        Me.lblInstall.Text = "Install date :"
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(28, 171)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl36.TabIndex = 61
        Me.LabelControl36.Text = "Net Price for Calc. :"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(276, 171)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl33.TabIndex = 60
        Me.LabelControl33.Text = "Baht."
        '
        'tbxNetCalcPrice
        '
        Me.tbxNetCalcPrice.Location = New System.Drawing.Point(138, 167)
        Me.tbxNetCalcPrice.Name = "tbxNetCalcPrice"
        Me.tbxNetCalcPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxNetCalcPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNetCalcPrice.Properties.Mask.EditMask = "n3"
        Me.tbxNetCalcPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxNetCalcPrice.Properties.ReadOnly = True
        Me.tbxNetCalcPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem2.Text = "ราคาจริงที่ระบบจะนำไปคิดค่าเสื่อมฯ"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.tbxNetCalcPrice.SuperTip = SuperToolTip2
        Me.tbxNetCalcPrice.TabIndex = 8
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(276, 197)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl27.TabIndex = 58
        Me.LabelControl27.Text = "Baht."
        '
        'tbxAccDepre
        '
        Me.tbxAccDepre.Location = New System.Drawing.Point(138, 194)
        Me.tbxAccDepre.Name = "tbxAccDepre"
        Me.tbxAccDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxAccDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAccDepre.Properties.Mask.EditMask = "n3"
        Me.tbxAccDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxAccDepre.Properties.ReadOnly = True
        Me.tbxAccDepre.Size = New System.Drawing.Size(132, 20)
        ToolTipItem3.Text = "ค่าเสื่อมราคารวมทั้งหมดจนถึงปัจจุบัน"
        SuperToolTip3.Items.Add(ToolTipItem3)
        Me.tbxAccDepre.SuperTip = SuperToolTip3
        Me.tbxAccDepre.TabIndex = 9
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(30, 197)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl26.TabIndex = 56
        Me.LabelControl26.Text = "Acc. depre. value :"
        '
        'tbxDepreDate
        '
        Me.tbxDepreDate.Location = New System.Drawing.Point(138, 220)
        Me.tbxDepreDate.Name = "tbxDepreDate"
        Me.tbxDepreDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxDepreDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxDepreDate.Properties.ReadOnly = True
        Me.tbxDepreDate.Size = New System.Drawing.Size(92, 20)
        ToolTipItem4.Text = "วันที่คิดค่าเสื่อมราคาล่าสุด"
        SuperToolTip4.Items.Add(ToolTipItem4)
        Me.tbxDepreDate.SuperTip = SuperToolTip4
        Me.tbxDepreDate.TabIndex = 10
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(21, 223)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl21.TabIndex = 54
        Me.LabelControl21.Text = "Latest Depre. Date :"
        '
        'rdoClacFlag
        '
        Me.rdoClacFlag.EditValue = "D"
        Me.rdoClacFlag.Location = New System.Drawing.Point(419, 193)
        Me.rdoClacFlag.Name = "rdoClacFlag"
        Me.rdoClacFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("D", "By days"), New DevExpress.XtraEditors.Controls.RadioGroupItem("M", "By month")})
        Me.rdoClacFlag.Size = New System.Drawing.Size(132, 45)
        SuperToolTip5.Items.Add(ToolTipItem5)
        Me.rdoClacFlag.SuperTip = SuperToolTip5
        Me.rdoClacFlag.TabIndex = 13
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(357, 197)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl25.TabIndex = 53
        Me.LabelControl25.Text = "Clac. flag :"
        '
        'rdoScrapFlag
        '
        Me.rdoScrapFlag.EditValue = "EX"
        Me.rdoScrapFlag.Location = New System.Drawing.Point(419, 139)
        Me.rdoScrapFlag.Name = "rdoScrapFlag"
        Me.rdoScrapFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("IN", "Include"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EX", "Exclude")})
        Me.rdoScrapFlag.Size = New System.Drawing.Size(132, 45)
        SuperToolTip6.Items.Add(ToolTipItem12)
        Me.rdoScrapFlag.SuperTip = SuperToolTip6
        Me.rdoScrapFlag.TabIndex = 12
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(351, 144)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl24.TabIndex = 52
        Me.LabelControl24.Text = "Scrap flag :"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(276, 144)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl23.TabIndex = 51
        Me.LabelControl23.Text = "Baht."
        '
        'tbxScrapValue
        '
        Me.tbxScrapValue.EnterMoveNextControl = True
        Me.tbxScrapValue.Location = New System.Drawing.Point(138, 141)
        Me.tbxScrapValue.Name = "tbxScrapValue"
        Me.tbxScrapValue.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxScrapValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxScrapValue.Properties.Mask.EditMask = "n3"
        Me.tbxScrapValue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxScrapValue.Size = New System.Drawing.Size(132, 20)
        Me.tbxScrapValue.SuperTip = SuperToolTip7
        Me.tbxScrapValue.TabIndex = 7
        Me.tbxScrapValue.ToolTip = "โปรดระวัง : การเปลี่ยนแปลงราคาซากขณะอยู่ระหว่างการประมวลผลอาจทำให้การประมวลผลใน" & _
            "เดือนถัดไปไม่เท่ากับค่าเสื่อมในเดืนที่ถูกคิดมาก่อนหน้านี้"
        Me.tbxScrapValue.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Question
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(60, 144)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl22.TabIndex = 50
        Me.LabelControl22.Text = "Scrap value :"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(481, 118)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl20.TabIndex = 49
        Me.LabelControl20.Text = "%"
        '
        'tbxDepreRate
        '
        Me.tbxDepreRate.Location = New System.Drawing.Point(419, 114)
        Me.tbxDepreRate.Name = "tbxDepreRate"
        Me.tbxDepreRate.Properties.Mask.EditMask = "f2"
        Me.tbxDepreRate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxDepreRate.Properties.ReadOnly = True
        Me.tbxDepreRate.Size = New System.Drawing.Size(56, 20)
        ToolTipItem6.Text = "อัตราการคิดค่าเสื่อมราคา " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(จะคำนวณกับราคาจริงที่ระบบจะใช้คิดค่าเสื่อมฯ" & _
            ")"
        SuperToolTip8.Items.Add(ToolTipItem6)
        Me.tbxDepreRate.SuperTip = SuperToolTip8
        Me.tbxDepreRate.TabIndex = 11
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(339, 118)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl19.TabIndex = 47
        Me.LabelControl19.Text = "Depre. Rate :"
        '
        'rdoDepreType
        '
        Me.rdoDepreType.EditValue = "SL"
        Me.rdoDepreType.Location = New System.Drawing.Point(419, 36)
        Me.rdoDepreType.Name = "rdoDepreType"
        Me.rdoDepreType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("SL", "Straight Line"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DB", "Declineing Balance"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SYD", "Sum of year digit")})
        Me.rdoDepreType.Size = New System.Drawing.Size(132, 73)
        ToolTipItem7.Text = "รูปแบบการคิดค่าเสื่อมราคา"
        SuperToolTip9.Items.Add(ToolTipItem7)
        Me.rdoDepreType.SuperTip = SuperToolTip9
        Me.rdoDepreType.TabIndex = 3
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(339, 40)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl18.TabIndex = 46
        Me.LabelControl18.Text = "Depre. Type :"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(276, 118)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl17.TabIndex = 45
        Me.LabelControl17.Text = "Baht."
        '
        'tbxCalcPrice
        '
        Me.tbxCalcPrice.EnterMoveNextControl = True
        Me.tbxCalcPrice.Location = New System.Drawing.Point(138, 115)
        Me.tbxCalcPrice.Name = "tbxCalcPrice"
        Me.tbxCalcPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxCalcPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxCalcPrice.Properties.Mask.EditMask = "n3"
        Me.tbxCalcPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxCalcPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem8.Text = "ราคาที่จะนำไปคิดค่าเสื่อมฯ"
        SuperToolTip10.Items.Add(ToolTipItem8)
        Me.tbxCalcPrice.SuperTip = SuperToolTip10
        Me.tbxCalcPrice.TabIndex = 6
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(69, 118)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl16.TabIndex = 44
        Me.LabelControl16.Text = "Calc. Price :"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(276, 92)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl15.TabIndex = 43
        Me.LabelControl15.Text = "Baht."
        '
        'tbxBuyPrice
        '
        Me.tbxBuyPrice.EnterMoveNextControl = True
        Me.tbxBuyPrice.Location = New System.Drawing.Point(138, 89)
        Me.tbxBuyPrice.Name = "tbxBuyPrice"
        Me.tbxBuyPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxBuyPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxBuyPrice.Properties.Mask.EditMask = "n3"
        Me.tbxBuyPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxBuyPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem9.Text = "ราคาซื้อสุทธิ"
        SuperToolTip11.Items.Add(ToolTipItem9)
        Me.tbxBuyPrice.SuperTip = SuperToolTip11
        Me.tbxBuyPrice.TabIndex = 5
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(74, 92)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl14.TabIndex = 38
        Me.LabelControl14.Text = "Buy Price :"
        '
        'tbxLife
        '
        Me.tbxLife.EnterMoveNextControl = True
        Me.tbxLife.Location = New System.Drawing.Point(138, 37)
        Me.tbxLife.Name = "tbxLife"
        Me.tbxLife.Properties.Mask.EditMask = "[0-9]+"
        Me.tbxLife.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxLife.Properties.MaxLength = 3
        Me.tbxLife.Size = New System.Drawing.Size(36, 20)
        ToolTipItem10.Text = "อายุการใช้งาน เป็นจำนวนเต็มตั้งแต่ 1 ขึ้นไป"
        SuperToolTip12.Items.Add(ToolTipItem10)
        Me.tbxLife.SuperTip = SuperToolTip12
        Me.tbxLife.TabIndex = 2
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(106, 40)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl13.TabIndex = 21
        Me.LabelControl13.Text = "Life :"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(62, 67)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl10.TabIndex = 20
        Me.LabelControl10.Text = "Expire date :"
        '
        'tbxExpireDate
        '
        Me.tbxExpireDate.Location = New System.Drawing.Point(138, 63)
        Me.tbxExpireDate.Name = "tbxExpireDate"
        Me.tbxExpireDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxExpireDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxExpireDate.Properties.ReadOnly = True
        Me.tbxExpireDate.Size = New System.Drawing.Size(88, 20)
        Me.tbxExpireDate.TabIndex = 4
        '
        'tbxBuyDate
        '
        Me.tbxBuyDate.EnterMoveNextControl = True
        Me.tbxBuyDate.Location = New System.Drawing.Point(138, 11)
        Me.tbxBuyDate.Name = "tbxBuyDate"
        Me.tbxBuyDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxBuyDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBuyDate.Properties.MaxLength = 10
        Me.tbxBuyDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem11.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip13.Items.Add(ToolTipItem11)
        Me.tbxBuyDate.SuperTip = SuperToolTip13
        Me.tbxBuyDate.TabIndex = 0
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(76, 14)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl9.TabIndex = 18
        Me.LabelControl9.Text = "Buy date :"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(377, 323)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 40)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Save"
        '
        'btnProcess
        '
        Me.btnProcess.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProcess.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcess.Appearance.Options.UseFont = True
        Me.btnProcess.Image = My.Resources.Resources.play
        Me.btnProcess.Location = New System.Drawing.Point(483, 322)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(100, 40)
        Me.btnProcess.TabIndex = 5
        Me.btnProcess.Text = "Process"
        '
        'btnRollback
        '
        Me.btnRollback.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRollback.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRollback.Appearance.Options.UseFont = True
        Me.btnRollback.Image = My.Resources.Resources.rollback
        Me.btnRollback.Location = New System.Drawing.Point(589, 323)
        Me.btnRollback.Name = "btnRollback"
        Me.btnRollback.Size = New System.Drawing.Size(100, 40)
        Me.btnRollback.TabIndex = 6
        Me.btnRollback.Text = "Rollback"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 114)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(702, 398)
        Me.XtraTabControl1.TabIndex = 2
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage1.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage1.Appearance.Header.Options.UseTextOptions = True
        Me.XtraTabPage1.Appearance.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.XtraTabPage1.Controls.Add(Me.PanelControl2)
        Me.XtraTabPage1.Controls.Add(Me.btnRollback)
        Me.XtraTabPage1.Controls.Add(Me.btnSave)
        Me.XtraTabPage1.Controls.Add(Me.btnProcess)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(693, 367)
        Me.XtraTabPage1.Text = "  Info.  "
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Appearance.Header.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraTabPage2.Appearance.Header.Options.UseFont = True
        Me.XtraTabPage2.Appearance.Header.Options.UseTextOptions = True
        Me.XtraTabPage2.Appearance.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.XtraTabPage2.Controls.Add(Me.PanelControl3)
        Me.XtraTabPage2.Controls.Add(Me.GridControl1)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(693, 367)
        Me.XtraTabPage2.Text = "  History  "
        '
        'PanelControl3
        '
        Me.PanelControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl3.Controls.Add(Me.LabelControl50)
        Me.PanelControl3.Controls.Add(Me.LabelControl51)
        Me.PanelControl3.Controls.Add(Me.tbxEOYAMT)
        Me.PanelControl3.Controls.Add(Me.LabelControl49)
        Me.PanelControl3.Controls.Add(Me.LabelControl48)
        Me.PanelControl3.Controls.Add(Me.tbxBOYAMT)
        Me.PanelControl3.Controls.Add(Me.tbxAssetLeftValue)
        Me.PanelControl3.Controls.Add(Me.TextEdit2)
        Me.PanelControl3.Controls.Add(Me.tbxAccDepreValue)
        Me.PanelControl3.Controls.Add(Me.TextEdit1)
        Me.PanelControl3.Controls.Add(Me.btnHistorySave)
        Me.PanelControl3.Controls.Add(Me.LabelControl46)
        Me.PanelControl3.Controls.Add(Me.tbxAllDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl47)
        Me.PanelControl3.Controls.Add(Me.LabelControl42)
        Me.PanelControl3.Controls.Add(Me.tbxDecDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl43)
        Me.PanelControl3.Controls.Add(Me.LabelControl44)
        Me.PanelControl3.Controls.Add(Me.tbxNovDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl45)
        Me.PanelControl3.Controls.Add(Me.LabelControl38)
        Me.PanelControl3.Controls.Add(Me.tbxOctDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl39)
        Me.PanelControl3.Controls.Add(Me.LabelControl40)
        Me.PanelControl3.Controls.Add(Me.tbxSepDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl41)
        Me.PanelControl3.Controls.Add(Me.LabelControl31)
        Me.PanelControl3.Controls.Add(Me.tbxAugDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl32)
        Me.PanelControl3.Controls.Add(Me.LabelControl35)
        Me.PanelControl3.Controls.Add(Me.tbxJulDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl37)
        Me.PanelControl3.Controls.Add(Me.LabelControl12)
        Me.PanelControl3.Controls.Add(Me.tbxJunDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl28)
        Me.PanelControl3.Controls.Add(Me.LabelControl29)
        Me.PanelControl3.Controls.Add(Me.tbxMayDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl30)
        Me.PanelControl3.Controls.Add(Me.LabelControl6)
        Me.PanelControl3.Controls.Add(Me.tbxAprDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl7)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.tbxMarDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl11)
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Controls.Add(Me.tbxFebDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Controls.Add(Me.tbxJanDepre)
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Location = New System.Drawing.Point(104, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(586, 364)
        Me.PanelControl3.TabIndex = 0
        Me.PanelControl3.Text = "PanelControl3"
        '
        'LabelControl50
        '
        Me.LabelControl50.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl50.Appearance.Options.UseFont = True
        Me.LabelControl50.Location = New System.Drawing.Point(309, 329)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl50.TabIndex = 49
        Me.LabelControl50.Text = "Baht"
        '
        'LabelControl51
        '
        Me.LabelControl51.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl51.Appearance.Options.UseFont = True
        Me.LabelControl51.Location = New System.Drawing.Point(20, 329)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl51.TabIndex = 48
        Me.LabelControl51.Text = "คงเหลือยกไปปีถัดไป :"
        '
        'tbxEOYAMT
        '
        Me.tbxEOYAMT.Location = New System.Drawing.Point(137, 326)
        Me.tbxEOYAMT.Name = "tbxEOYAMT"
        Me.tbxEOYAMT.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxEOYAMT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxEOYAMT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.Gainsboro
        Me.tbxEOYAMT.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxEOYAMT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.DarkRed
        Me.tbxEOYAMT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxEOYAMT.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxEOYAMT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxEOYAMT.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxEOYAMT.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxEOYAMT.Properties.EditFormat.FormatString = "N2"
        Me.tbxEOYAMT.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxEOYAMT.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxEOYAMT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxEOYAMT.Size = New System.Drawing.Size(166, 20)
        Me.tbxEOYAMT.TabIndex = 15
        '
        'LabelControl49
        '
        Me.LabelControl49.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl49.Appearance.Options.UseFont = True
        Me.LabelControl49.Location = New System.Drawing.Point(309, 11)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl49.TabIndex = 46
        Me.LabelControl49.Text = "Baht"
        '
        'LabelControl48
        '
        Me.LabelControl48.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl48.Appearance.Options.UseFont = True
        Me.LabelControl48.Location = New System.Drawing.Point(13, 11)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl48.TabIndex = 45
        Me.LabelControl48.Text = "ยอดคงเหลือยกมาต้นปี :"
        '
        'tbxBOYAMT
        '
        Me.tbxBOYAMT.Location = New System.Drawing.Point(137, 8)
        Me.tbxBOYAMT.Name = "tbxBOYAMT"
        Me.tbxBOYAMT.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxBOYAMT.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxBOYAMT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.Gainsboro
        Me.tbxBOYAMT.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxBOYAMT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.DarkRed
        Me.tbxBOYAMT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxBOYAMT.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxBOYAMT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxBOYAMT.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxBOYAMT.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxBOYAMT.Properties.EditFormat.FormatString = "N2"
        Me.tbxBOYAMT.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxBOYAMT.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxBOYAMT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBOYAMT.Size = New System.Drawing.Size(166, 20)
        Me.tbxBOYAMT.TabIndex = 1
        Me.tbxBOYAMT.ToolTip = "การแก้ไขยอดยกมาจะส่งผลกระทบต่อยอดคงเหลือจากปีที่แล้ว  นั่นคือ ยอดยกมาปีนี้(ที่แก้ไข" & _
            ") จะเท่ากับ ยอดคงเหลือปีที่แล้ว"
        Me.tbxBOYAMT.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Question
        '
        'tbxAssetLeftValue
        '
        Me.tbxAssetLeftValue.Enabled = False
        Me.tbxAssetLeftValue.Location = New System.Drawing.Point(388, 72)
        Me.tbxAssetLeftValue.Name = "tbxAssetLeftValue"
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxAssetLeftValue.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAssetLeftValue.Size = New System.Drawing.Size(193, 20)
        Me.tbxAssetLeftValue.TabIndex = 43
        '
        'TextEdit2
        '
        Me.TextEdit2.EditValue = "Asset left value"
        Me.TextEdit2.Enabled = False
        Me.TextEdit2.Location = New System.Drawing.Point(388, 53)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.Appearance.Options.UseFont = True
        Me.TextEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit2.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit2.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.TextEdit2.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit2.Size = New System.Drawing.Size(193, 20)
        Me.TextEdit2.TabIndex = 42
        '
        'tbxAccDepreValue
        '
        Me.tbxAccDepreValue.Enabled = False
        Me.tbxAccDepreValue.Location = New System.Drawing.Point(388, 27)
        Me.tbxAccDepreValue.Name = "tbxAccDepreValue"
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxAccDepreValue.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAccDepreValue.Size = New System.Drawing.Size(193, 20)
        Me.tbxAccDepreValue.TabIndex = 41
        '
        'TextEdit1
        '
        Me.TextEdit1.EditValue = "Acc. Depre. Value"
        Me.TextEdit1.Enabled = False
        Me.TextEdit1.Location = New System.Drawing.Point(388, 8)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.Appearance.Options.UseFont = True
        Me.TextEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextEdit1.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit1.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit1.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.TextEdit1.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit1.Size = New System.Drawing.Size(193, 20)
        Me.TextEdit1.TabIndex = 40
        '
        'btnHistorySave
        '
        Me.btnHistorySave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHistorySave.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHistorySave.Appearance.Options.UseFont = True
        Me.btnHistorySave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnHistorySave.Location = New System.Drawing.Point(450, 313)
        Me.btnHistorySave.Name = "btnHistorySave"
        Me.btnHistorySave.Size = New System.Drawing.Size(131, 48)
        Me.btnHistorySave.TabIndex = 16
        Me.btnHistorySave.Text = "บันทึก"
        '
        'LabelControl46
        '
        Me.LabelControl46.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl46.Appearance.Options.UseFont = True
        Me.LabelControl46.Location = New System.Drawing.Point(309, 303)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl46.TabIndex = 38
        Me.LabelControl46.Text = "Baht"
        '
        'tbxAllDepre
        '
        Me.tbxAllDepre.Enabled = False
        Me.tbxAllDepre.Location = New System.Drawing.Point(137, 300)
        Me.tbxAllDepre.Name = "tbxAllDepre"
        Me.tbxAllDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxAllDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAllDepre.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tbxAllDepre.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAllDepre.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAllDepre.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAllDepre.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAllDepre.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAllDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxAllDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAllDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxAllDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAllDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxAllDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAllDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxAllDepre.TabIndex = 14
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Appearance.Options.UseFont = True
        Me.LabelControl47.Location = New System.Drawing.Point(101, 304)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl47.TabIndex = 36
        Me.LabelControl47.Text = "Total"
        '
        'LabelControl42
        '
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Location = New System.Drawing.Point(309, 277)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl42.TabIndex = 35
        Me.LabelControl42.Text = "Baht"
        '
        'tbxDecDepre
        '
        Me.tbxDecDepre.Location = New System.Drawing.Point(137, 273)
        Me.tbxDecDepre.Name = "tbxDecDepre"
        Me.tbxDecDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxDecDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxDecDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxDecDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxDecDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxDecDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxDecDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxDecDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxDecDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxDecDepre.TabIndex = 13
        '
        'LabelControl43
        '
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl43.Appearance.Options.UseFont = True
        Me.LabelControl43.Location = New System.Drawing.Point(67, 277)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl43.TabIndex = 33
        Me.LabelControl43.Text = "December :"
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(309, 255)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl44.TabIndex = 32
        Me.LabelControl44.Text = "Baht"
        '
        'tbxNovDepre
        '
        Me.tbxNovDepre.Location = New System.Drawing.Point(137, 251)
        Me.tbxNovDepre.Name = "tbxNovDepre"
        Me.tbxNovDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxNovDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNovDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxNovDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxNovDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxNovDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxNovDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxNovDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxNovDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxNovDepre.TabIndex = 12
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Appearance.Options.UseFont = True
        Me.LabelControl45.Location = New System.Drawing.Point(67, 255)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl45.TabIndex = 30
        Me.LabelControl45.Text = "November :"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(309, 233)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl38.TabIndex = 29
        Me.LabelControl38.Text = "Baht"
        '
        'tbxOctDepre
        '
        Me.tbxOctDepre.Location = New System.Drawing.Point(137, 229)
        Me.tbxOctDepre.Name = "tbxOctDepre"
        Me.tbxOctDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxOctDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxOctDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxOctDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxOctDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxOctDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxOctDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxOctDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxOctDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxOctDepre.TabIndex = 11
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(80, 233)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl39.TabIndex = 27
        Me.LabelControl39.Text = "October :"
        '
        'LabelControl40
        '
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(309, 211)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl40.TabIndex = 26
        Me.LabelControl40.Text = "Baht"
        '
        'tbxSepDepre
        '
        Me.tbxSepDepre.Location = New System.Drawing.Point(137, 207)
        Me.tbxSepDepre.Name = "tbxSepDepre"
        Me.tbxSepDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxSepDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxSepDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxSepDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxSepDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxSepDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxSepDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxSepDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxSepDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxSepDepre.TabIndex = 10
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(62, 211)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl41.TabIndex = 24
        Me.LabelControl41.Text = "September :"
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(309, 189)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl31.TabIndex = 23
        Me.LabelControl31.Text = "Baht"
        '
        'tbxAugDepre
        '
        Me.tbxAugDepre.Location = New System.Drawing.Point(137, 185)
        Me.tbxAugDepre.Name = "tbxAugDepre"
        Me.tbxAugDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxAugDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAugDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxAugDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAugDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxAugDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAugDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxAugDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAugDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxAugDepre.TabIndex = 9
        '
        'LabelControl32
        '
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(85, 189)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl32.TabIndex = 21
        Me.LabelControl32.Text = "August :"
        '
        'LabelControl35
        '
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(309, 167)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl35.TabIndex = 20
        Me.LabelControl35.Text = "Baht"
        '
        'tbxJulDepre
        '
        Me.tbxJulDepre.Location = New System.Drawing.Point(137, 163)
        Me.tbxJulDepre.Name = "tbxJulDepre"
        Me.tbxJulDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxJulDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJulDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxJulDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJulDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxJulDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJulDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxJulDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxJulDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxJulDepre.TabIndex = 8
        '
        'LabelControl37
        '
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(102, 167)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl37.TabIndex = 18
        Me.LabelControl37.Text = "July :"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(309, 145)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl12.TabIndex = 17
        Me.LabelControl12.Text = "Baht"
        '
        'tbxJunDepre
        '
        Me.tbxJunDepre.Location = New System.Drawing.Point(137, 141)
        Me.tbxJunDepre.Name = "tbxJunDepre"
        Me.tbxJunDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxJunDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJunDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxJunDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJunDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxJunDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJunDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxJunDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxJunDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxJunDepre.TabIndex = 7
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(98, 145)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl28.TabIndex = 15
        Me.LabelControl28.Text = "June :"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(309, 123)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl29.TabIndex = 14
        Me.LabelControl29.Text = "Baht"
        '
        'tbxMayDepre
        '
        Me.tbxMayDepre.Location = New System.Drawing.Point(137, 119)
        Me.tbxMayDepre.Name = "tbxMayDepre"
        Me.tbxMayDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxMayDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxMayDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxMayDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxMayDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxMayDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxMayDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxMayDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxMayDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxMayDepre.TabIndex = 6
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(101, 123)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl30.TabIndex = 12
        Me.LabelControl30.Text = "May :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(309, 101)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Baht"
        '
        'tbxAprDepre
        '
        Me.tbxAprDepre.Location = New System.Drawing.Point(137, 97)
        Me.tbxAprDepre.Name = "tbxAprDepre"
        Me.tbxAprDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxAprDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAprDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxAprDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAprDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxAprDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxAprDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxAprDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAprDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxAprDepre.TabIndex = 5
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(99, 101)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl7.TabIndex = 9
        Me.LabelControl7.Text = "April :"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(309, 79)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl8.TabIndex = 8
        Me.LabelControl8.Text = "Baht"
        '
        'tbxMarDepre
        '
        Me.tbxMarDepre.Location = New System.Drawing.Point(137, 75)
        Me.tbxMarDepre.Name = "tbxMarDepre"
        Me.tbxMarDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxMarDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxMarDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxMarDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxMarDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxMarDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxMarDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxMarDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxMarDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxMarDepre.TabIndex = 4
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(90, 79)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl11.TabIndex = 6
        Me.LabelControl11.Text = "March :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(309, 57)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl4.TabIndex = 5
        Me.LabelControl4.Text = "Baht"
        '
        'tbxFebDepre
        '
        Me.tbxFebDepre.Location = New System.Drawing.Point(137, 53)
        Me.tbxFebDepre.Name = "tbxFebDepre"
        Me.tbxFebDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxFebDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxFebDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxFebDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxFebDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxFebDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxFebDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxFebDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxFebDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxFebDepre.TabIndex = 3
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(74, 57)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "February :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(309, 35)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Baht"
        '
        'tbxJanDepre
        '
        Me.tbxJanDepre.Location = New System.Drawing.Point(137, 31)
        Me.tbxJanDepre.Name = "tbxJanDepre"
        Me.tbxJanDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxJanDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJanDepre.Properties.DisplayFormat.FormatString = "N2"
        Me.tbxJanDepre.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJanDepre.Properties.EditFormat.FormatString = "N2"
        Me.tbxJanDepre.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxJanDepre.Properties.Mask.EditMask = "(\d+)|(\d+\.\d+{1,3})"
        Me.tbxJanDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxJanDepre.Size = New System.Drawing.Size(166, 20)
        Me.tbxJanDepre.TabIndex = 2
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(79, 35)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "January :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "depreHistTable"
        Me.GridControl1.DataSource = Me.DataSet1
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 3)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(98, 364)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.depreHistTable})
        '
        'depreHistTable
        '
        Me.depreHistTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19})
        Me.depreHistTable.TableName = "depreHistTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ASSET_CODE"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "DEPRE_YEAR"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "JAN_DEPRE"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "FEB_DEPRE"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "MAR_DEPRE"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "APR_DEPRE"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "MAY_DEPRE"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "JUN_DEPRE"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "JUL_DEPRE"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "AUG_DEPRE"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "SEP_DEPRE"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "OCT_DEPRE"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "NOV_DEPRE"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "DEC_DEPRE"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "ALL_DEPRE"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "LATEST_DEPRE_MONTH"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "LATEST_DEPRE_YEAR"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "BOY_AMOUNT"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "EOY_AMOUNT"
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.Navy
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colDEPRE_YEAR})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colDEPRE_YEAR
        '
        Me.colDEPRE_YEAR.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colDEPRE_YEAR.AppearanceHeader.Options.UseFont = True
        Me.colDEPRE_YEAR.AppearanceHeader.Options.UseTextOptions = True
        Me.colDEPRE_YEAR.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDEPRE_YEAR.Caption = "Year"
        Me.colDEPRE_YEAR.FieldName = "DEPRE_YEAR"
        Me.colDEPRE_YEAR.Name = "colDEPRE_YEAR"
        Me.colDEPRE_YEAR.OptionsColumn.AllowEdit = False
        Me.colDEPRE_YEAR.Visible = True
        Me.colDEPRE_YEAR.VisibleIndex = 0
        '
        'AM03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 514)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM03"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM03 - Asset Special Program"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.tbxAssetCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxInstallDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxNetCalcPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoClacFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoScrapFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdoDepreType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxCalcPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.tbxEOYAMT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBOYAMT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetLeftValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccDepreValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAllDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDecDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxNovDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxOctDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxSepDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAugDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJulDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJunDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMayDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAprDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMarDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxFebDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJanDepre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.depreHistTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
