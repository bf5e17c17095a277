Partial Class AM01
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip11 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip12 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip15 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem9 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip17 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem10 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip18 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem11 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip13 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem12 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip19 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip20 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem14 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip22 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem21 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip23 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem23 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip24 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem24 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem18 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AM01))
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem19 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip16 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem16 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip9 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem17 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip10 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem20 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip14 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem15 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip21 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem22 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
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
        Me.assetGridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colASSET_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMODEL_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMODEL_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBUY_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colBUY_PRICE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cmbStatus = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton
        Me.tbxAssetNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAssetGroup = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.assetTabCtl = New DevExpress.XtraTab.XtraTabControl
        Me.tabData = New DevExpress.XtraTab.XtraTabPage
        Me.tbxInstallDate = New DevExpress.XtraEditors.TextEdit
        Me.lblInstall = New DevExpress.XtraEditors.LabelControl
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl
        Me.memStDetail = New DevExpress.XtraEditors.MemoExEdit
        Me.tbxStDate = New DevExpress.XtraEditors.TextEdit
        Me.btnBrowse = New DevExpress.XtraEditors.SimpleButton
        Me.btnRemove = New DevExpress.XtraEditors.SimpleButton
        Me.btnZoom = New DevExpress.XtraEditors.SimpleButton
        Me.imgSample = New DevExpress.XtraEditors.PictureEdit
        Me.tbxLife = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.tbxRemark = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.tbxReference = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.tbxExpireDate = New DevExpress.XtraEditors.TextEdit
        Me.tbxBuyDate = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.spinQty = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.tbxModelEN = New DevExpress.XtraEditors.TextEdit
        Me.tbxModelTH = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.tabDepre = New DevExpress.XtraTab.XtraTabPage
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
        Me.accDataTab = New DevExpress.XtraTab.XtraTabPage
        Me.tbxPurchaseCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.tbxAccACCodeName = New DevExpress.XtraEditors.TextEdit
        Me.tbxAccACCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.tbxDepreACCodeName = New DevExpress.XtraEditors.TextEdit
        Me.tbxDepreACCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.tbxACCodeName = New DevExpress.XtraEditors.TextEdit
        Me.tbxACCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.tbxOldAssetCode = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.btnFilter = New DevExpress.XtraEditors.SimpleButton
        Me.lkupLocation = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lkupGroup = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lkupType = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.imageOpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.assetGridCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTabCtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.assetTabCtl.SuspendLayout()
        Me.tabData.SuspendLayout()
        CType(Me.tbxInstallDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.memStDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxStDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSample.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxReference.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spinQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxModelEN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxModelTH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDepre.SuspendLayout()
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
        Me.accDataTab.SuspendLayout()
        CType(Me.tbxPurchaseCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccACCodeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAccACCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreACCodeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreACCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxACCodeName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxACCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxOldAssetCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(862, 60)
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
        Me.LabelControl34.Size = New System.Drawing.Size(274, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "AM01 : Asset Management"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl1.Controls.Add(Me.tbxOldAssetCode)
        Me.PanelControl1.Controls.Add(Me.LabelControl35)
        Me.PanelControl1.Controls.Add(Me.PanelControl3)
        Me.PanelControl1.Controls.Add(Me.btnSave)
        Me.PanelControl1.Controls.Add(Me.btnDelete)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(862, 526)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Text = "PanelControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 33)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.assetGridCtl)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl2)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.assetTabCtl)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(855, 440)
        Me.SplitContainerControl1.SplitterPosition = 177
        Me.SplitContainerControl1.TabIndex = 8
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'assetGridCtl
        '
        Me.assetGridCtl.DataMember = "assetTable"
        Me.assetGridCtl.DataSource = Me.assetDS
        Me.assetGridCtl.Dock = System.Windows.Forms.DockStyle.Fill
        '
        '
        '
        Me.assetGridCtl.EmbeddedNavigator.Name = ""
        Me.assetGridCtl.Location = New System.Drawing.Point(0, 0)
        Me.assetGridCtl.MainView = Me.assetGridView
        Me.assetGridCtl.Name = "assetGridCtl"
        Me.assetGridCtl.Size = New System.Drawing.Size(851, 173)
        Me.assetGridCtl.TabIndex = 1
        Me.assetGridCtl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.assetGridView})
        '
        'assetDS
        '
        Me.assetDS.DataSetName = "NewDataSet"
        Me.assetDS.Tables.AddRange(New System.Data.DataTable() {Me.assetTable, Me.typeTable, Me.groupTable, Me.locationTable})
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
        'assetGridView
        '
        Me.assetGridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colASSET_CODE, Me.colMODEL_THA, Me.colMODEL_ENG, Me.colBUY_DATE, Me.colBUY_PRICE})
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
        'colMODEL_THA
        '
        Me.colMODEL_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colMODEL_THA.AppearanceHeader.Options.UseFont = True
        Me.colMODEL_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colMODEL_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMODEL_THA.Caption = "Model (THA)"
        Me.colMODEL_THA.FieldName = "MODEL_THA"
        Me.colMODEL_THA.Name = "colMODEL_THA"
        Me.colMODEL_THA.Visible = True
        Me.colMODEL_THA.VisibleIndex = 1
        Me.colMODEL_THA.Width = 230
        '
        'colMODEL_ENG
        '
        Me.colMODEL_ENG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colMODEL_ENG.AppearanceHeader.Options.UseFont = True
        Me.colMODEL_ENG.AppearanceHeader.Options.UseTextOptions = True
        Me.colMODEL_ENG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMODEL_ENG.Caption = "Model (ENG)"
        Me.colMODEL_ENG.FieldName = "MODEL_ENG"
        Me.colMODEL_ENG.Name = "colMODEL_ENG"
        Me.colMODEL_ENG.Visible = True
        Me.colMODEL_ENG.VisibleIndex = 2
        Me.colMODEL_ENG.Width = 228
        '
        'colBUY_DATE
        '
        Me.colBUY_DATE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colBUY_DATE.AppearanceHeader.Options.UseFont = True
        Me.colBUY_DATE.AppearanceHeader.Options.UseTextOptions = True
        Me.colBUY_DATE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBUY_DATE.Caption = "Buy Date"
        Me.colBUY_DATE.FieldName = "BUY_DATE"
        Me.colBUY_DATE.Name = "colBUY_DATE"
        Me.colBUY_DATE.Visible = True
        Me.colBUY_DATE.VisibleIndex = 3
        Me.colBUY_DATE.Width = 108
        '
        'colBUY_PRICE
        '
        Me.colBUY_PRICE.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colBUY_PRICE.AppearanceHeader.Options.UseFont = True
        Me.colBUY_PRICE.AppearanceHeader.Options.UseTextOptions = True
        Me.colBUY_PRICE.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colBUY_PRICE.Caption = "Buy Price (Baht)"
        Me.colBUY_PRICE.FieldName = "BUY_PRICE"
        Me.colBUY_PRICE.Name = "colBUY_PRICE"
        Me.colBUY_PRICE.Visible = True
        Me.colBUY_PRICE.VisibleIndex = 4
        Me.colBUY_PRICE.Width = 143
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.cmbStatus)
        Me.PanelControl2.Controls.Add(Me.LabelControl32)
        Me.PanelControl2.Controls.Add(Me.btnNew)
        Me.PanelControl2.Controls.Add(Me.tbxAssetNo)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.tbxAssetGroup)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Location = New System.Drawing.Point(1, 6)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(850, 40)
        Me.PanelControl2.TabIndex = 2
        Me.PanelControl2.Text = "PanelControl2"
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus.EditValue = "Available"
        Me.cmbStatus.Location = New System.Drawing.Point(688, 7)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Properties.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStatus.Properties.Appearance.Options.UseFont = True
        Me.cmbStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStatus.Properties.Items.AddRange(New Object() {"Available", "Lost", "Sold", "Donated", "Expired", "Waiting", "No Depre", "Damaged"})
        Me.cmbStatus.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStatus.Size = New System.Drawing.Size(151, 25)
        Me.cmbStatus.TabIndex = 3
        '
        'LabelControl32
        '
        Me.LabelControl32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(622, 11)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(63, 19)
        Me.LabelControl32.TabIndex = 5
        Me.LabelControl32.Text = "Status : "
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(290, 5)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 30)
        ToolTipItem1.Text = "เคลียร์หน้าจอเพื่อกรอกข้อมูลใหม่"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnNew.SuperTip = SuperToolTip1
        Me.btnNew.TabIndex = 2
        Me.btnNew.Text = "ADD NEW"
        '
        'tbxAssetNo
        '
        Me.tbxAssetNo.EditValue = ""
        Me.tbxAssetNo.Location = New System.Drawing.Point(229, 7)
        Me.tbxAssetNo.Name = "tbxAssetNo"
        Me.tbxAssetNo.Properties.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetNo.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetNo.Properties.ReadOnly = True
        Me.tbxAssetNo.Size = New System.Drawing.Size(55, 25)
        Me.tbxAssetNo.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(217, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(0, 19)
        Me.LabelControl2.TabIndex = 2
        '
        'tbxAssetGroup
        '
        Me.tbxAssetGroup.EditValue = ""
        Me.tbxAssetGroup.Location = New System.Drawing.Point(115, 7)
        Me.tbxAssetGroup.Name = "tbxAssetGroup"
        Me.tbxAssetGroup.Properties.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetGroup.Properties.Appearance.Options.UseFont = True
        Me.tbxAssetGroup.Properties.ReadOnly = True
        Me.tbxAssetGroup.Size = New System.Drawing.Size(98, 25)
        Me.tbxAssetGroup.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(11, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(102, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Asset Code : "
        '
        'assetTabCtl
        '
        Me.assetTabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.assetTabCtl.Location = New System.Drawing.Point(1, 52)
        Me.assetTabCtl.Name = "assetTabCtl"
        Me.assetTabCtl.SelectedTabPage = Me.tabData
        Me.assetTabCtl.Size = New System.Drawing.Size(849, 200)
        Me.assetTabCtl.TabIndex = 3
        Me.assetTabCtl.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabData, Me.tabDepre, Me.accDataTab})
        Me.assetTabCtl.Text = "XtraTabControl1"
        '
        'tabData
        '
        Me.tabData.Controls.Add(Me.tbxInstallDate)
        Me.tabData.Controls.Add(Me.lblInstall)
        Me.tabData.Controls.Add(Me.lblStatus)
        Me.tabData.Controls.Add(Me.memStDetail)
        Me.tabData.Controls.Add(Me.tbxStDate)
        Me.tabData.Controls.Add(Me.btnBrowse)
        Me.tabData.Controls.Add(Me.btnRemove)
        Me.tabData.Controls.Add(Me.btnZoom)
        Me.tabData.Controls.Add(Me.imgSample)
        Me.tabData.Controls.Add(Me.tbxLife)
        Me.tabData.Controls.Add(Me.LabelControl13)
        Me.tabData.Controls.Add(Me.tbxRemark)
        Me.tabData.Controls.Add(Me.LabelControl12)
        Me.tabData.Controls.Add(Me.tbxReference)
        Me.tabData.Controls.Add(Me.LabelControl11)
        Me.tabData.Controls.Add(Me.LabelControl10)
        Me.tabData.Controls.Add(Me.tbxExpireDate)
        Me.tabData.Controls.Add(Me.tbxBuyDate)
        Me.tabData.Controls.Add(Me.LabelControl9)
        Me.tabData.Controls.Add(Me.spinQty)
        Me.tabData.Controls.Add(Me.LabelControl8)
        Me.tabData.Controls.Add(Me.tbxModelEN)
        Me.tabData.Controls.Add(Me.tbxModelTH)
        Me.tabData.Controls.Add(Me.LabelControl7)
        Me.tabData.Controls.Add(Me.LabelControl6)
        Me.tabData.Name = "tabData"
        Me.tabData.Size = New System.Drawing.Size(840, 169)
        Me.tabData.Text = "  Asset Data  "
        '
        'tbxInstallDate
        '
        Me.tbxInstallDate.EnterMoveNextControl = True
        Me.tbxInstallDate.Location = New System.Drawing.Point(628, 140)
        Me.tbxInstallDate.Name = "tbxInstallDate"
        Me.tbxInstallDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxInstallDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxInstallDate.Properties.MaxLength = 10
        Me.tbxInstallDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem2.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip3.Items.Add(ToolTipItem2)
        Me.tbxInstallDate.SuperTip = SuperToolTip3
        Me.tbxInstallDate.TabIndex = 30
        '
        'lblInstall
        '
        Me.lblInstall.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInstall.Appearance.Options.UseFont = True
        Me.lblInstall.Location = New System.Drawing.Point(550, 143)
        Me.lblInstall.Name = "lblInstall"
        Me.lblInstall.Size = New System.Drawing.Size(71, 13)
        Me.lblInstall.TabIndex = 29
        Me.lblInstall.Text = "Install date :"
        '
        'lblStatus
        '
        Me.lblStatus.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Appearance.Options.UseFont = True
        Me.lblStatus.Location = New System.Drawing.Point(550, 116)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(72, 13)
        Me.lblStatus.TabIndex = 25
        Me.lblStatus.Text = "Status date :"
        '
        'memStDetail
        '
        Me.memStDetail.Location = New System.Drawing.Point(719, 114)
        Me.memStDetail.Name = "memStDetail"
        Me.memStDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.memStDetail.Properties.MaxLength = 255
        Me.memStDetail.Size = New System.Drawing.Size(88, 20)
        ToolTipItem4.Text = "คำอธิบายเพิ่มเติม ความยาวไม่เกิน 255 ตัวอักษร"
        SuperToolTip6.Items.Add(ToolTipItem4)
        Me.memStDetail.SuperTip = SuperToolTip6
        Me.memStDetail.TabIndex = 28
        '
        'tbxStDate
        '
        Me.tbxStDate.EnterMoveNextControl = True
        Me.tbxStDate.Location = New System.Drawing.Point(628, 114)
        Me.tbxStDate.Name = "tbxStDate"
        Me.tbxStDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxStDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxStDate.Properties.MaxLength = 10
        Me.tbxStDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem3.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip4.Items.Add(ToolTipItem3)
        Me.tbxStDate.SuperTip = SuperToolTip4
        Me.tbxStDate.TabIndex = 26
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = My.Resources.Resources.open_folder
        Me.btnBrowse.ImageAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnBrowse.Location = New System.Drawing.Point(797, 73)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(34, 34)
        ToolTipItem5.Text = "เลือกรูปภาพ"
        SuperToolTip7.Items.Add(ToolTipItem5)
        Me.btnBrowse.SuperTip = SuperToolTip7
        Me.btnBrowse.TabIndex = 20
        '
        'btnRemove
        '
        Me.btnRemove.Image = My.Resources.Resources.button_cancel
        Me.btnRemove.ImageAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnRemove.Location = New System.Drawing.Point(797, 38)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(34, 34)
        ToolTipItem6.Text = "ลบรูปภาพ"
        SuperToolTip8.Items.Add(ToolTipItem6)
        Me.btnRemove.SuperTip = SuperToolTip8
        Me.btnRemove.TabIndex = 19
        '
        'btnZoom
        '
        Me.btnZoom.Image = My.Resources.Resources.AQUA_ICONS_SYSTEM_SEARCH
        Me.btnZoom.ImageAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.btnZoom.Location = New System.Drawing.Point(797, 4)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(34, 34)
        ToolTipItem7.Text = "ดูภาพขนาดจริง"
        SuperToolTip11.Items.Add(ToolTipItem7)
        Me.btnZoom.SuperTip = SuperToolTip11
        Me.btnZoom.TabIndex = 18
        '
        'imgSample
        '
        Me.imgSample.Location = New System.Drawing.Point(628, 8)
        Me.imgSample.Name = "imgSample"
        Me.imgSample.Size = New System.Drawing.Size(165, 96)
        Me.imgSample.TabIndex = 7
        '
        'tbxLife
        '
        Me.tbxLife.EnterMoveNextControl = True
        Me.tbxLife.Location = New System.Drawing.Point(265, 60)
        Me.tbxLife.Name = "tbxLife"
        Me.tbxLife.Properties.Mask.EditMask = "[0-9]+"
        Me.tbxLife.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxLife.Properties.MaxLength = 3
        Me.tbxLife.Size = New System.Drawing.Size(36, 20)
        ToolTipItem8.Text = "อายุการใช้งาน เป็นจำนวนเต็มตั้งแต่ 1 ขึ้นไป"
        SuperToolTip12.Items.Add(ToolTipItem8)
        Me.tbxLife.SuperTip = SuperToolTip12
        Me.tbxLife.TabIndex = 3
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(233, 63)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl13.TabIndex = 15
        Me.LabelControl13.Text = "Life :"
        '
        'tbxRemark
        '
        Me.tbxRemark.EnterMoveNextControl = True
        Me.tbxRemark.Location = New System.Drawing.Point(91, 139)
        Me.tbxRemark.Name = "tbxRemark"
        Me.tbxRemark.Properties.MaxLength = 255
        Me.tbxRemark.Size = New System.Drawing.Size(427, 20)
        ToolTipItem9.Text = "อักษรหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร"
        SuperToolTip15.Items.Add(ToolTipItem9)
        Me.tbxRemark.SuperTip = SuperToolTip15
        Me.tbxRemark.TabIndex = 6
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(34, 142)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl12.TabIndex = 13
        Me.LabelControl12.Text = "Remark :"
        '
        'tbxReference
        '
        Me.tbxReference.EnterMoveNextControl = True
        Me.tbxReference.Location = New System.Drawing.Point(91, 113)
        Me.tbxReference.Name = "tbxReference"
        Me.tbxReference.Properties.MaxLength = 255
        Me.tbxReference.Size = New System.Drawing.Size(427, 20)
        ToolTipItem10.Text = "อักษรหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร"
        SuperToolTip17.Items.Add(ToolTipItem10)
        Me.tbxReference.SuperTip = SuperToolTip17
        Me.tbxReference.TabIndex = 5
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(21, 117)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl11.TabIndex = 11
        Me.LabelControl11.Text = "Reference :"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(354, 65)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl10.TabIndex = 10
        Me.LabelControl10.Text = "Expire date :"
        '
        'tbxExpireDate
        '
        Me.tbxExpireDate.Location = New System.Drawing.Point(430, 61)
        Me.tbxExpireDate.Name = "tbxExpireDate"
        Me.tbxExpireDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxExpireDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxExpireDate.Properties.ReadOnly = True
        Me.tbxExpireDate.Size = New System.Drawing.Size(88, 20)
        Me.tbxExpireDate.TabIndex = 9
        '
        'tbxBuyDate
        '
        Me.tbxBuyDate.EnterMoveNextControl = True
        Me.tbxBuyDate.Location = New System.Drawing.Point(91, 61)
        Me.tbxBuyDate.Name = "tbxBuyDate"
        Me.tbxBuyDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxBuyDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBuyDate.Properties.MaxLength = 10
        Me.tbxBuyDate.Size = New System.Drawing.Size(88, 20)
        ToolTipItem11.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip18.Items.Add(ToolTipItem11)
        Me.tbxBuyDate.SuperTip = SuperToolTip18
        Me.tbxBuyDate.TabIndex = 2
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(29, 64)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl9.TabIndex = 7
        Me.LabelControl9.Text = "Buy date :"
        '
        'spinQty
        '
        Me.spinQty.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQty.Location = New System.Drawing.Point(91, 87)
        Me.spinQty.Name = "spinQty"
        Me.spinQty.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.spinQty.Properties.IsFloatValue = False
        Me.spinQty.Properties.Mask.EditMask = "N00"
        Me.spinQty.Properties.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.spinQty.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spinQty.Properties.NullText = "1"
        Me.spinQty.Size = New System.Drawing.Size(56, 20)
        ToolTipItem12.Text = "จำนวนทรัพย์สิน เป็นจำนวนเต็มตั้งแต่ 1 ขึ้นไป"
        SuperToolTip13.Items.Add(ToolTipItem12)
        Me.spinQty.SuperTip = SuperToolTip13
        Me.spinQty.TabIndex = 4
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(59, 90)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl8.TabIndex = 5
        Me.LabelControl8.Text = "Qty :"
        '
        'tbxModelEN
        '
        Me.tbxModelEN.EnterMoveNextControl = True
        Me.tbxModelEN.Location = New System.Drawing.Point(91, 35)
        Me.tbxModelEN.Name = "tbxModelEN"
        Me.tbxModelEN.Properties.MaxLength = 255
        Me.tbxModelEN.Size = New System.Drawing.Size(427, 20)
        ToolTipItem13.Text = "อักษรอังกฤษหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร "
        SuperToolTip19.Items.Add(ToolTipItem13)
        Me.tbxModelEN.SuperTip = SuperToolTip19
        Me.tbxModelEN.TabIndex = 1
        '
        'tbxModelTH
        '
        Me.tbxModelTH.EnterMoveNextControl = True
        Me.tbxModelTH.Location = New System.Drawing.Point(91, 9)
        Me.tbxModelTH.Name = "tbxModelTH"
        Me.tbxModelTH.Properties.MaxLength = 255
        Me.tbxModelTH.Size = New System.Drawing.Size(427, 20)
        ToolTipItem14.Text = "อักษรไทยหรือสัญลักษณ์ใดๆไม่เกิน 255 ตัวอักษร "
        SuperToolTip20.Items.Add(ToolTipItem14)
        Me.tbxModelTH.SuperTip = SuperToolTip20
        Me.tbxModelTH.TabIndex = 0
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(11, 38)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl7.TabIndex = 2
        Me.LabelControl7.Text = "Model (ENG) :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(9, 12)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl6.TabIndex = 1
        Me.LabelControl6.Text = "Model (THA) :"
        '
        'tabDepre
        '
        Me.tabDepre.Controls.Add(Me.LabelControl36)
        Me.tabDepre.Controls.Add(Me.LabelControl33)
        Me.tabDepre.Controls.Add(Me.tbxNetCalcPrice)
        Me.tabDepre.Controls.Add(Me.LabelControl27)
        Me.tabDepre.Controls.Add(Me.tbxAccDepre)
        Me.tabDepre.Controls.Add(Me.LabelControl26)
        Me.tabDepre.Controls.Add(Me.tbxDepreDate)
        Me.tabDepre.Controls.Add(Me.LabelControl21)
        Me.tabDepre.Controls.Add(Me.rdoClacFlag)
        Me.tabDepre.Controls.Add(Me.LabelControl25)
        Me.tabDepre.Controls.Add(Me.rdoScrapFlag)
        Me.tabDepre.Controls.Add(Me.LabelControl24)
        Me.tabDepre.Controls.Add(Me.LabelControl23)
        Me.tabDepre.Controls.Add(Me.tbxScrapValue)
        Me.tabDepre.Controls.Add(Me.LabelControl22)
        Me.tabDepre.Controls.Add(Me.LabelControl20)
        Me.tabDepre.Controls.Add(Me.tbxDepreRate)
        Me.tabDepre.Controls.Add(Me.LabelControl19)
        Me.tabDepre.Controls.Add(Me.rdoDepreType)
        Me.tabDepre.Controls.Add(Me.LabelControl18)
        Me.tabDepre.Controls.Add(Me.LabelControl17)
        Me.tabDepre.Controls.Add(Me.tbxCalcPrice)
        Me.tabDepre.Controls.Add(Me.LabelControl16)
        Me.tabDepre.Controls.Add(Me.LabelControl15)
        Me.tabDepre.Controls.Add(Me.tbxBuyPrice)
        Me.tabDepre.Controls.Add(Me.LabelControl14)
        Me.tabDepre.Name = "tabDepre"
        Me.tabDepre.Size = New System.Drawing.Size(840, 169)
        Me.tabDepre.Text = "  Asset Depre. Info  "
        '
        'LabelControl36
        '
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(13, 91)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl36.TabIndex = 35
        Me.LabelControl36.Text = "Net Price for Calc. :"
        '
        'LabelControl33
        '
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(261, 91)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl33.TabIndex = 34
        Me.LabelControl33.Text = "Baht."
        '
        'tbxNetCalcPrice
        '
        Me.tbxNetCalcPrice.Location = New System.Drawing.Point(123, 87)
        Me.tbxNetCalcPrice.Name = "tbxNetCalcPrice"
        Me.tbxNetCalcPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxNetCalcPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNetCalcPrice.Properties.Mask.EditMask = "n3"
        Me.tbxNetCalcPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxNetCalcPrice.Properties.ReadOnly = True
        Me.tbxNetCalcPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem21.Text = "ราคาจริงที่ระบบจะนำไปคิดค่าเสื่อมฯ"
        SuperToolTip22.Items.Add(ToolTipItem21)
        Me.tbxNetCalcPrice.SuperTip = SuperToolTip22
        Me.tbxNetCalcPrice.TabIndex = 33
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(261, 117)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl27.TabIndex = 32
        Me.LabelControl27.Text = "Baht."
        '
        'tbxAccDepre
        '
        Me.tbxAccDepre.Location = New System.Drawing.Point(123, 114)
        Me.tbxAccDepre.Name = "tbxAccDepre"
        Me.tbxAccDepre.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxAccDepre.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAccDepre.Properties.Mask.EditMask = "n3"
        Me.tbxAccDepre.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxAccDepre.Properties.ReadOnly = True
        Me.tbxAccDepre.Size = New System.Drawing.Size(132, 20)
        ToolTipItem23.Text = "ค่าเสื่อมราคารวมทั้งหมดจนถึงปัจจุบัน"
        SuperToolTip23.Items.Add(ToolTipItem23)
        Me.tbxAccDepre.SuperTip = SuperToolTip23
        Me.tbxAccDepre.TabIndex = 31
        '
        'LabelControl26
        '
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(15, 117)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(102, 13)
        Me.LabelControl26.TabIndex = 30
        Me.LabelControl26.Text = "Acc. depre. value :"
        '
        'tbxDepreDate
        '
        Me.tbxDepreDate.Location = New System.Drawing.Point(123, 140)
        Me.tbxDepreDate.Name = "tbxDepreDate"
        Me.tbxDepreDate.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxDepreDate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxDepreDate.Properties.ReadOnly = True
        Me.tbxDepreDate.Size = New System.Drawing.Size(92, 20)
        ToolTipItem24.Text = "วันที่คิดค่าเสื่อมราคาล่าสุด"
        SuperToolTip24.Items.Add(ToolTipItem24)
        Me.tbxDepreDate.SuperTip = SuperToolTip24
        Me.tbxDepreDate.TabIndex = 29
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(6, 143)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(112, 13)
        Me.LabelControl21.TabIndex = 28
        Me.LabelControl21.Text = "Latest Depre. Date :"
        '
        'rdoClacFlag
        '
        Me.rdoClacFlag.EditValue = "D"
        Me.rdoClacFlag.Enabled = False
        Me.rdoClacFlag.Location = New System.Drawing.Point(649, 59)
        Me.rdoClacFlag.Name = "rdoClacFlag"
        Me.rdoClacFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("D", "By days"), New DevExpress.XtraEditors.Controls.RadioGroupItem("M", "By month")})
        Me.rdoClacFlag.Size = New System.Drawing.Size(132, 45)
        ToolTipItem18.Text = resources.GetString("ToolTipItem18.Text")
        SuperToolTip2.Items.Add(ToolTipItem18)
        Me.rdoClacFlag.SuperTip = SuperToolTip2
        Me.rdoClacFlag.TabIndex = 5
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(587, 63)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Clac. flag :"
        '
        'rdoScrapFlag
        '
        Me.rdoScrapFlag.EditValue = "IN"
        Me.rdoScrapFlag.Enabled = False
        Me.rdoScrapFlag.Location = New System.Drawing.Point(649, 8)
        Me.rdoScrapFlag.Name = "rdoScrapFlag"
        Me.rdoScrapFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("IN", "Include"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EX", "Exclude")})
        Me.rdoScrapFlag.Size = New System.Drawing.Size(132, 45)
        ToolTipItem19.Text = resources.GetString("ToolTipItem19.Text")
        SuperToolTip5.Items.Add(ToolTipItem19)
        Me.rdoScrapFlag.SuperTip = SuperToolTip5
        Me.rdoScrapFlag.TabIndex = 4
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(581, 13)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl24.TabIndex = 24
        Me.LabelControl24.Text = "Scrap flag :"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(261, 64)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl23.TabIndex = 23
        Me.LabelControl23.Text = "Baht."
        '
        'tbxScrapValue
        '
        Me.tbxScrapValue.EnterMoveNextControl = True
        Me.tbxScrapValue.Location = New System.Drawing.Point(123, 61)
        Me.tbxScrapValue.Name = "tbxScrapValue"
        Me.tbxScrapValue.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxScrapValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxScrapValue.Properties.Mask.EditMask = "n3"
        Me.tbxScrapValue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxScrapValue.Size = New System.Drawing.Size(132, 20)
        ToolTipItem16.Text = "ราคาซาก"
        SuperToolTip16.Items.Add(ToolTipItem16)
        Me.tbxScrapValue.SuperTip = SuperToolTip16
        Me.tbxScrapValue.TabIndex = 2
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(45, 64)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl22.TabIndex = 21
        Me.LabelControl22.Text = "Scrap value :"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(467, 92)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl20.TabIndex = 18
        Me.LabelControl20.Text = "%"
        '
        'tbxDepreRate
        '
        Me.tbxDepreRate.Location = New System.Drawing.Point(405, 88)
        Me.tbxDepreRate.Name = "tbxDepreRate"
        Me.tbxDepreRate.Properties.Mask.EditMask = "f2"
        Me.tbxDepreRate.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxDepreRate.Properties.ReadOnly = True
        Me.tbxDepreRate.Size = New System.Drawing.Size(56, 20)
        ToolTipItem17.Text = "อัตราการคิดค่าเสื่อมราคา " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(จะคำนวณกับราคาจริงที่ระบบจะใช้คิดค่าเสื่อ" & _
            "มฯ)"
        SuperToolTip9.Items.Add(ToolTipItem17)
        Me.tbxDepreRate.SuperTip = SuperToolTip9
        Me.tbxDepreRate.TabIndex = 17
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(325, 92)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl19.TabIndex = 16
        Me.LabelControl19.Text = "Depre. Rate :"
        '
        'rdoDepreType
        '
        Me.rdoDepreType.EditValue = "SL"
        Me.rdoDepreType.Location = New System.Drawing.Point(405, 8)
        Me.rdoDepreType.Name = "rdoDepreType"
        Me.rdoDepreType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("SL", "Straight Line"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DB", "Declineing Balance"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SYD", "Sum of year digit")})
        Me.rdoDepreType.Size = New System.Drawing.Size(132, 73)
        ToolTipItem20.Text = "รูปแบบการคิดค่าเสื่อมราคา"
        SuperToolTip10.Items.Add(ToolTipItem20)
        Me.rdoDepreType.SuperTip = SuperToolTip10
        Me.rdoDepreType.TabIndex = 3
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(325, 12)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl18.TabIndex = 14
        Me.LabelControl18.Text = "Depre. Type :"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(261, 38)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl17.TabIndex = 13
        Me.LabelControl17.Text = "Baht."
        '
        'tbxCalcPrice
        '
        Me.tbxCalcPrice.EnterMoveNextControl = True
        Me.tbxCalcPrice.Location = New System.Drawing.Point(123, 35)
        Me.tbxCalcPrice.Name = "tbxCalcPrice"
        Me.tbxCalcPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxCalcPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxCalcPrice.Properties.Mask.EditMask = "n3"
        Me.tbxCalcPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxCalcPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem15.Text = "ราคาที่จะนำไปคิดค่าเสื่อมฯ"
        SuperToolTip14.Items.Add(ToolTipItem15)
        Me.tbxCalcPrice.SuperTip = SuperToolTip14
        Me.tbxCalcPrice.TabIndex = 1
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(54, 38)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl16.TabIndex = 11
        Me.LabelControl16.Text = "Calc. Price :"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(261, 12)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl15.TabIndex = 10
        Me.LabelControl15.Text = "Baht."
        '
        'tbxBuyPrice
        '
        Me.tbxBuyPrice.EnterMoveNextControl = True
        Me.tbxBuyPrice.Location = New System.Drawing.Point(123, 9)
        Me.tbxBuyPrice.Name = "tbxBuyPrice"
        Me.tbxBuyPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxBuyPrice.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxBuyPrice.Properties.Mask.AutoComplete = DevExpress.XtraEditors.Mask.AutoCompleteType.None
        Me.tbxBuyPrice.Properties.Mask.EditMask = "n3"
        Me.tbxBuyPrice.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxBuyPrice.Size = New System.Drawing.Size(132, 20)
        ToolTipItem22.Text = "ราคาซื้อสุทธิ"
        SuperToolTip21.Items.Add(ToolTipItem22)
        Me.tbxBuyPrice.SuperTip = SuperToolTip21
        Me.tbxBuyPrice.TabIndex = 0
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(59, 12)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl14.TabIndex = 2
        Me.LabelControl14.Text = "Buy Price :"
        '
        'accDataTab
        '
        Me.accDataTab.Controls.Add(Me.tbxPurchaseCode)
        Me.accDataTab.Controls.Add(Me.LabelControl31)
        Me.accDataTab.Controls.Add(Me.tbxAccACCodeName)
        Me.accDataTab.Controls.Add(Me.tbxAccACCode)
        Me.accDataTab.Controls.Add(Me.LabelControl30)
        Me.accDataTab.Controls.Add(Me.tbxDepreACCodeName)
        Me.accDataTab.Controls.Add(Me.tbxDepreACCode)
        Me.accDataTab.Controls.Add(Me.LabelControl28)
        Me.accDataTab.Controls.Add(Me.tbxACCodeName)
        Me.accDataTab.Controls.Add(Me.tbxACCode)
        Me.accDataTab.Controls.Add(Me.LabelControl29)
        Me.accDataTab.Name = "accDataTab"
        Me.accDataTab.Size = New System.Drawing.Size(840, 169)
        Me.accDataTab.Text = "  Account Data  "
        '
        'tbxPurchaseCode
        '
        Me.tbxPurchaseCode.EnterMoveNextControl = True
        Me.tbxPurchaseCode.Location = New System.Drawing.Point(118, 87)
        Me.tbxPurchaseCode.Name = "tbxPurchaseCode"
        Me.tbxPurchaseCode.Size = New System.Drawing.Size(102, 20)
        Me.tbxPurchaseCode.TabIndex = 3
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(22, 90)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl31.TabIndex = 21
        Me.LabelControl31.Text = "Purchase Code :"
        '
        'tbxAccACCodeName
        '
        Me.tbxAccACCodeName.Location = New System.Drawing.Point(180, 61)
        Me.tbxAccACCodeName.Name = "tbxAccACCodeName"
        Me.tbxAccACCodeName.Properties.ReadOnly = True
        Me.tbxAccACCodeName.Size = New System.Drawing.Size(417, 20)
        Me.tbxAccACCodeName.TabIndex = 20
        '
        'tbxAccACCode
        '
        Me.tbxAccACCode.EnterMoveNextControl = True
        Me.tbxAccACCode.Location = New System.Drawing.Point(118, 61)
        Me.tbxAccACCode.Name = "tbxAccACCode"
        Me.tbxAccACCode.Size = New System.Drawing.Size(56, 20)
        Me.tbxAccACCode.TabIndex = 2
        '
        'LabelControl30
        '
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(28, 64)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl30.TabIndex = 18
        Me.LabelControl30.Text = "Acc. A/C Code :"
        '
        'tbxDepreACCodeName
        '
        Me.tbxDepreACCodeName.Location = New System.Drawing.Point(180, 35)
        Me.tbxDepreACCodeName.Name = "tbxDepreACCodeName"
        Me.tbxDepreACCodeName.Properties.ReadOnly = True
        Me.tbxDepreACCodeName.Size = New System.Drawing.Size(417, 20)
        Me.tbxDepreACCodeName.TabIndex = 17
        '
        'tbxDepreACCode
        '
        Me.tbxDepreACCode.EnterMoveNextControl = True
        Me.tbxDepreACCode.Location = New System.Drawing.Point(118, 35)
        Me.tbxDepreACCode.Name = "tbxDepreACCode"
        Me.tbxDepreACCode.Size = New System.Drawing.Size(56, 20)
        Me.tbxDepreACCode.TabIndex = 1
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(14, 38)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(98, 13)
        Me.LabelControl28.TabIndex = 15
        Me.LabelControl28.Text = "Depre. A/C Code :"
        '
        'tbxACCodeName
        '
        Me.tbxACCodeName.Location = New System.Drawing.Point(180, 9)
        Me.tbxACCodeName.Name = "tbxACCodeName"
        Me.tbxACCodeName.Properties.ReadOnly = True
        Me.tbxACCodeName.Size = New System.Drawing.Size(417, 20)
        Me.tbxACCodeName.TabIndex = 14
        '
        'tbxACCode
        '
        Me.tbxACCode.EnterMoveNextControl = True
        Me.tbxACCode.Location = New System.Drawing.Point(118, 9)
        Me.tbxACCode.Name = "tbxACCode"
        Me.tbxACCode.Size = New System.Drawing.Size(56, 20)
        Me.tbxACCode.TabIndex = 0
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(54, 12)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl29.TabIndex = 11
        Me.LabelControl29.Text = "A/C Code :"
        '
        'tbxOldAssetCode
        '
        Me.tbxOldAssetCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbxOldAssetCode.EditValue = ""
        Me.tbxOldAssetCode.Location = New System.Drawing.Point(153, 491)
        Me.tbxOldAssetCode.Name = "tbxOldAssetCode"
        Me.tbxOldAssetCode.Properties.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOldAssetCode.Properties.Appearance.Options.UseFont = True
        Me.tbxOldAssetCode.Properties.ReadOnly = True
        Me.tbxOldAssetCode.Size = New System.Drawing.Size(216, 25)
        Me.tbxOldAssetCode.TabIndex = 7
        '
        'LabelControl35
        '
        Me.LabelControl35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(15, 495)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(132, 19)
        Me.LabelControl35.TabIndex = 6
        Me.LabelControl35.Text = "Old Asset Code : "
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
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(855, 27)
        Me.PanelControl3.TabIndex = 0
        Me.PanelControl3.Text = "PanelControl3"
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Location = New System.Drawing.Point(775, 2)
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
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(593, 479)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 42)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = My.Resources.Resources.button_cancel
        Me.btnDelete.Location = New System.Drawing.Point(686, 479)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(86, 42)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "DELETE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(778, 479)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 42)
        Me.btnClear.TabIndex = 0
        Me.btnClear.Text = "CLEAR"
        '
        'AM01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 586)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM01 - Asset Manager"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.assetGridCtl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.cmbStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTabCtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.assetTabCtl.ResumeLayout(False)
        Me.tabData.ResumeLayout(False)
        Me.tabData.PerformLayout()
        CType(Me.tbxInstallDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.memStDetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxStDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSample.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxReference.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxExpireDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spinQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxModelEN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxModelTH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDepre.ResumeLayout(False)
        Me.tabDepre.PerformLayout()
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
        Me.accDataTab.ResumeLayout(False)
        Me.accDataTab.PerformLayout()
        CType(Me.tbxPurchaseCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccACCodeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAccACCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreACCodeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreACCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxACCodeName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxACCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxOldAssetCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
