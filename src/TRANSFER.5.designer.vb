Partial Class TRANSFER
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.DataSet1 = New System.Data.DataSet()
        Me.oldAssetTable = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn125 = New System.Data.DataColumn()
        Me.depreHistTable = New System.Data.DataTable()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.DataColumn27 = New System.Data.DataColumn()
        Me.DataColumn28 = New System.Data.DataColumn()
        Me.DataColumn29 = New System.Data.DataColumn()
        Me.DataColumn30 = New System.Data.DataColumn()
        Me.DataColumn31 = New System.Data.DataColumn()
        Me.DataColumn32 = New System.Data.DataColumn()
        Me.DataColumn33 = New System.Data.DataColumn()
        Me.tempDepreTable = New System.Data.DataTable()
        Me.DataColumn34 = New System.Data.DataColumn()
        Me.DataColumn35 = New System.Data.DataColumn()
        Me.DataColumn36 = New System.Data.DataColumn()
        Me.DataColumn37 = New System.Data.DataColumn()
        Me.DataColumn38 = New System.Data.DataColumn()
        Me.DataColumn39 = New System.Data.DataColumn()
        Me.DataColumn40 = New System.Data.DataColumn()
        Me.DataColumn41 = New System.Data.DataColumn()
        Me.DataColumn42 = New System.Data.DataColumn()
        Me.DataColumn43 = New System.Data.DataColumn()
        Me.DataColumn44 = New System.Data.DataColumn()
        Me.DataColumn45 = New System.Data.DataColumn()
        Me.DataColumn46 = New System.Data.DataColumn()
        Me.DataColumn47 = New System.Data.DataColumn()
        Me.DataColumn48 = New System.Data.DataColumn()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn95 = New System.Data.DataColumn()
        Me.DataColumn96 = New System.Data.DataColumn()
        Me.DataColumn97 = New System.Data.DataColumn()
        Me.DataColumn98 = New System.Data.DataColumn()
        Me.DataColumn99 = New System.Data.DataColumn()
        Me.DataColumn100 = New System.Data.DataColumn()
        Me.DataColumn101 = New System.Data.DataColumn()
        Me.DataColumn102 = New System.Data.DataColumn()
        Me.DataColumn103 = New System.Data.DataColumn()
        Me.DataColumn104 = New System.Data.DataColumn()
        Me.DataColumn105 = New System.Data.DataColumn()
        Me.DataColumn106 = New System.Data.DataColumn()
        Me.DataColumn107 = New System.Data.DataColumn()
        Me.DataColumn108 = New System.Data.DataColumn()
        Me.DataColumn109 = New System.Data.DataColumn()
        Me.DataColumn110 = New System.Data.DataColumn()
        Me.DataColumn111 = New System.Data.DataColumn()
        Me.DataColumn112 = New System.Data.DataColumn()
        Me.DataColumn113 = New System.Data.DataColumn()
        Me.DataColumn114 = New System.Data.DataColumn()
        Me.DataColumn115 = New System.Data.DataColumn()
        Me.DataColumn116 = New System.Data.DataColumn()
        Me.transAssetTable = New System.Data.DataTable()
        Me.DataColumn117 = New System.Data.DataColumn()
        Me.oldAstStatusTable = New System.Data.DataTable()
        Me.DataColumn118 = New System.Data.DataColumn()
        Me.DataColumn119 = New System.Data.DataColumn()
        Me.DataColumn120 = New System.Data.DataColumn()
        Me.DataColumn121 = New System.Data.DataColumn()
        Me.DataColumn122 = New System.Data.DataColumn()
        Me.DataColumn123 = New System.Data.DataColumn()
        Me.DataColumn124 = New System.Data.DataColumn()
        Me.importedOldAssetTable = New System.Data.DataTable()
        Me.DataColumn126 = New System.Data.DataColumn()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colASSET_NO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.tbxStDetail = New DevExpress.XtraEditors.MemoExEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxStDate = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxLife = New DevExpress.XtraEditors.TextEdit()
        Me.tbxStatus = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxDepreType = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxRemark = New DevExpress.XtraEditors.TextEdit()
        Me.tbxScrapValue = New DevExpress.XtraEditors.TextEdit()
        Me.tbxPrice = New DevExpress.XtraEditors.TextEdit()
        Me.tbxQty = New DevExpress.XtraEditors.TextEdit()
        Me.tbxObjectName = New DevExpress.XtraEditors.TextEdit()
        Me.tbxVendor = New DevExpress.XtraEditors.TextEdit()
        Me.tbxBuyDate = New DevExpress.XtraEditors.TextEdit()
        Me.tbxDepreRate = New DevExpress.XtraEditors.TextEdit()
        Me.tbxACode = New DevExpress.XtraEditors.TextEdit()
        Me.tbxAssetNo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.label2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxALLDEPRE = New DevExpress.XtraEditors.TextEdit()
        Me.tbxYear = New DevExpress.XtraEditors.TextEdit()
        Me.btnNext = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBack = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.tbxDEC = New DevExpress.XtraEditors.TextEdit()
        Me.tbxNOV = New DevExpress.XtraEditors.TextEdit()
        Me.tbxOCT = New DevExpress.XtraEditors.TextEdit()
        Me.tbxSEP = New DevExpress.XtraEditors.TextEdit()
        Me.tbxAUG = New DevExpress.XtraEditors.TextEdit()
        Me.tbxJUL = New DevExpress.XtraEditors.TextEdit()
        Me.tbxJUN = New DevExpress.XtraEditors.TextEdit()
        Me.tbxMAY = New DevExpress.XtraEditors.TextEdit()
        Me.tbxAPR = New DevExpress.XtraEditors.TextEdit()
        Me.tbxMAR = New DevExpress.XtraEditors.TextEdit()
        Me.tbxFEB = New DevExpress.XtraEditors.TextEdit()
        Me.tbxJAN = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit20 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit21 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit22 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit23 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit16 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit17 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit18 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit19 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit14 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit15 = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit13 = New DevExpress.XtraEditors.TextEdit()
        Me.textbox2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.lblProgress2 = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarControl2 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.lblProgress = New DevExpress.XtraEditors.LabelControl()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnAutoTransfer = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.lkupLocation = New DevExpress.XtraEditors.LookUpEdit()
        Me.lkupGroup = New DevExpress.XtraEditors.LookUpEdit()
        Me.lkupType = New DevExpress.XtraEditors.LookUpEdit()
        Me.btnTransfer = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLoad = New DevExpress.XtraEditors.SimpleButton()
        Me.assetDS = New System.Data.DataSet()
        Me.assetTable = New System.Data.DataTable()
        Me.DataColumn49 = New System.Data.DataColumn()
        Me.DataColumn50 = New System.Data.DataColumn()
        Me.DataColumn51 = New System.Data.DataColumn()
        Me.DataColumn52 = New System.Data.DataColumn()
        Me.DataColumn53 = New System.Data.DataColumn()
        Me.DataColumn54 = New System.Data.DataColumn()
        Me.DataColumn55 = New System.Data.DataColumn()
        Me.DataColumn56 = New System.Data.DataColumn()
        Me.DataColumn57 = New System.Data.DataColumn()
        Me.DataColumn58 = New System.Data.DataColumn()
        Me.DataColumn59 = New System.Data.DataColumn()
        Me.DataColumn60 = New System.Data.DataColumn()
        Me.DataColumn61 = New System.Data.DataColumn()
        Me.DataColumn62 = New System.Data.DataColumn()
        Me.DataColumn63 = New System.Data.DataColumn()
        Me.DataColumn64 = New System.Data.DataColumn()
        Me.DataColumn65 = New System.Data.DataColumn()
        Me.DataColumn66 = New System.Data.DataColumn()
        Me.DataColumn67 = New System.Data.DataColumn()
        Me.DataColumn68 = New System.Data.DataColumn()
        Me.DataColumn69 = New System.Data.DataColumn()
        Me.DataColumn70 = New System.Data.DataColumn()
        Me.DataColumn71 = New System.Data.DataColumn()
        Me.DataColumn72 = New System.Data.DataColumn()
        Me.DataColumn73 = New System.Data.DataColumn()
        Me.DataColumn74 = New System.Data.DataColumn()
        Me.DataColumn75 = New System.Data.DataColumn()
        Me.DataColumn76 = New System.Data.DataColumn()
        Me.DataColumn77 = New System.Data.DataColumn()
        Me.DataColumn78 = New System.Data.DataColumn()
        Me.DataColumn79 = New System.Data.DataColumn()
        Me.DataColumn80 = New System.Data.DataColumn()
        Me.DataColumn81 = New System.Data.DataColumn()
        Me.DataColumn82 = New System.Data.DataColumn()
        Me.DataColumn83 = New System.Data.DataColumn()
        Me.DataColumn84 = New System.Data.DataColumn()
        Me.DataColumn85 = New System.Data.DataColumn()
        Me.DataColumn86 = New System.Data.DataColumn()
        Me.DataColumn87 = New System.Data.DataColumn()
        Me.typeTable = New System.Data.DataTable()
        Me.DataColumn88 = New System.Data.DataColumn()
        Me.DataColumn89 = New System.Data.DataColumn()
        Me.groupTable = New System.Data.DataTable()
        Me.DataColumn90 = New System.Data.DataColumn()
        Me.DataColumn91 = New System.Data.DataColumn()
        Me.DataColumn92 = New System.Data.DataColumn()
        Me.locationTable = New System.Data.DataTable()
        Me.DataColumn93 = New System.Data.DataColumn()
        Me.DataColumn94 = New System.Data.DataColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTotalOldRec = New DevExpress.XtraEditors.LabelControl()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colASSET_NO1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colYEAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBOY_AMOUNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEOY_AMOUNT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colALL_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJAN_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFEB_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMAR_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAPR_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMAY_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJUN_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colJUL_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAUG_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSEP_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOCT_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colNOV_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDEC_DEPRE = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldAssetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.depreHistTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tempDepreTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.transAssetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oldAstStatusTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.importedOldAssetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.tbxStDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxStDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxObjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxVendor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepreRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxACode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.tbxALLDEPRE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDEC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxNOV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxOCT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxSEP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAUG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJUL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJUN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMAY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAPR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMAR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxFEB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxJAN.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.textbox2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ProgressBarControl2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(1047, 60)
        Me.Panel1.TabIndex = 1
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(192, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "Old Asset Transfer"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "oldAssetTable"
        Me.GridControl1.DataSource = Me.DataSet1
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 112)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(190, 475)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.oldAssetTable, Me.depreHistTable, Me.tempDepreTable, Me.DataTable1, Me.transAssetTable, Me.oldAstStatusTable, Me.importedOldAssetTable})
        '
        'oldAssetTable
        '
        Me.oldAssetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn125})
        Me.oldAssetTable.TableName = "oldAssetTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "ASSET_NO"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "ACODE"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "PERCENT_DEPRE"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "INV_DATE"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "VNAME"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "REFNO"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "OBJECT_NAME"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "OBJECT_QTY"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "OBJECT_PRICE"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "AMOUNT2"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "LAST_AMOUNT"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "SALES_MONTH"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "SALES_YEAR"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "REM"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "SALES_AMOUNT"
        '
        'DataColumn125
        '
        Me.DataColumn125.ColumnName = "SALES_FLAG"
        '
        'depreHistTable
        '
        Me.depreHistTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33})
        Me.depreHistTable.TableName = "depreHistTable"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "ASSET_NO"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "YEAR"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "AMOUNT2"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "BOY_AMOUNT"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "EOY_AMOUNT"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "ALL_DEPRE"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "JAN_DEPRE"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "FEB_DEPRE"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "MAR_DEPRE"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "APR_DEPRE"
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "MAY_DEPRE"
        '
        'DataColumn27
        '
        Me.DataColumn27.ColumnName = "JUN_DEPRE"
        '
        'DataColumn28
        '
        Me.DataColumn28.ColumnName = "JUL_DEPRE"
        '
        'DataColumn29
        '
        Me.DataColumn29.ColumnName = "AUG_DEPRE"
        '
        'DataColumn30
        '
        Me.DataColumn30.ColumnName = "SEP_DEPRE"
        '
        'DataColumn31
        '
        Me.DataColumn31.ColumnName = "OCT_DEPRE"
        '
        'DataColumn32
        '
        Me.DataColumn32.ColumnName = "NOV_DEPRE"
        '
        'DataColumn33
        '
        Me.DataColumn33.ColumnName = "DEC_DEPRE"
        '
        'tempDepreTable
        '
        Me.tempDepreTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn37, Me.DataColumn38, Me.DataColumn39, Me.DataColumn40, Me.DataColumn41, Me.DataColumn42, Me.DataColumn43, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn47, Me.DataColumn48})
        Me.tempDepreTable.TableName = "tempDepreTable"
        '
        'DataColumn34
        '
        Me.DataColumn34.ColumnName = "ASSET_NO"
        '
        'DataColumn35
        '
        Me.DataColumn35.ColumnName = "YEAR"
        '
        'DataColumn36
        '
        Me.DataColumn36.ColumnName = "JAN_DEPRE"
        '
        'DataColumn37
        '
        Me.DataColumn37.ColumnName = "FEB_DEPRE"
        '
        'DataColumn38
        '
        Me.DataColumn38.ColumnName = "MAR_DEPRE"
        '
        'DataColumn39
        '
        Me.DataColumn39.ColumnName = "APR_DEPRE"
        '
        'DataColumn40
        '
        Me.DataColumn40.ColumnName = "MAY_DEPRE"
        '
        'DataColumn41
        '
        Me.DataColumn41.ColumnName = "JUN_DEPRE"
        '
        'DataColumn42
        '
        Me.DataColumn42.ColumnName = "JUL_DEPRE"
        '
        'DataColumn43
        '
        Me.DataColumn43.ColumnName = "AUG_DEPRE"
        '
        'DataColumn44
        '
        Me.DataColumn44.ColumnName = "SEP_DEPRE"
        '
        'DataColumn45
        '
        Me.DataColumn45.ColumnName = "OCT_DEPRE"
        '
        'DataColumn46
        '
        Me.DataColumn46.ColumnName = "NOV_DEPRE"
        '
        'DataColumn47
        '
        Me.DataColumn47.ColumnName = "DEC_DEPRE"
        '
        'DataColumn48
        '
        Me.DataColumn48.ColumnName = "ALL_DEPRE"
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn95, Me.DataColumn96, Me.DataColumn97, Me.DataColumn98, Me.DataColumn99, Me.DataColumn100, Me.DataColumn101, Me.DataColumn102, Me.DataColumn103, Me.DataColumn104, Me.DataColumn105, Me.DataColumn106, Me.DataColumn107, Me.DataColumn108, Me.DataColumn109, Me.DataColumn110, Me.DataColumn111, Me.DataColumn112, Me.DataColumn113, Me.DataColumn114, Me.DataColumn115, Me.DataColumn116})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn95
        '
        Me.DataColumn95.ColumnName = "ASSET_NO"
        '
        'DataColumn96
        '
        Me.DataColumn96.ColumnName = "PERCENT_DEPRE"
        Me.DataColumn96.DataType = GetType(Decimal)
        '
        'DataColumn97
        '
        Me.DataColumn97.ColumnName = "OBJECT_NAME"
        '
        'DataColumn98
        '
        Me.DataColumn98.ColumnName = "INV_DATE"
        '
        'DataColumn99
        '
        Me.DataColumn99.ColumnName = "LAST_AMOUNT"
        Me.DataColumn99.DataType = GetType(Decimal)
        '
        'DataColumn100
        '
        Me.DataColumn100.ColumnName = "LAST_YEAR"
        '
        'DataColumn101
        '
        Me.DataColumn101.ColumnName = "YEAR"
        '
        'DataColumn102
        '
        Me.DataColumn102.ColumnName = "AMOUNT2"
        '
        'DataColumn103
        '
        Me.DataColumn103.ColumnName = "EOY_AMOUNT"
        '
        'DataColumn104
        '
        Me.DataColumn104.ColumnName = "JAN_DEPRE"
        '
        'DataColumn105
        '
        Me.DataColumn105.ColumnName = "FEB_DEPRE"
        '
        'DataColumn106
        '
        Me.DataColumn106.ColumnName = "MAR_DEPRE"
        '
        'DataColumn107
        '
        Me.DataColumn107.ColumnName = "APR_DEPRE"
        '
        'DataColumn108
        '
        Me.DataColumn108.ColumnName = "MAY_DEPRE"
        '
        'DataColumn109
        '
        Me.DataColumn109.ColumnName = "JUN_DEPRE"
        '
        'DataColumn110
        '
        Me.DataColumn110.ColumnName = "JUL_DEPRE"
        '
        'DataColumn111
        '
        Me.DataColumn111.ColumnName = "AUG_DEPRE"
        '
        'DataColumn112
        '
        Me.DataColumn112.ColumnName = "SEP_DEPRE"
        '
        'DataColumn113
        '
        Me.DataColumn113.ColumnName = "OCT_DEPRE"
        '
        'DataColumn114
        '
        Me.DataColumn114.ColumnName = "NOV_DEPRE"
        '
        'DataColumn115
        '
        Me.DataColumn115.ColumnName = "DEC_DEPRE"
        '
        'DataColumn116
        '
        Me.DataColumn116.ColumnName = "ALL_DEPRE"
        '
        'transAssetTable
        '
        Me.transAssetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn117})
        Me.transAssetTable.TableName = "transAssetTable"
        '
        'DataColumn117
        '
        Me.DataColumn117.ColumnName = "OLD_ASSET_CODE"
        '
        'oldAstStatusTable
        '
        Me.oldAstStatusTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn118, Me.DataColumn119, Me.DataColumn120, Me.DataColumn121, Me.DataColumn122, Me.DataColumn123, Me.DataColumn124})
        Me.oldAstStatusTable.TableName = "oldAstStatusTable"
        '
        'DataColumn118
        '
        Me.DataColumn118.ColumnName = "ASSET_NO"
        '
        'DataColumn119
        '
        Me.DataColumn119.ColumnName = "DEPRE_TYPE"
        '
        'DataColumn120
        '
        Me.DataColumn120.ColumnName = "STATUS"
        '
        'DataColumn121
        '
        Me.DataColumn121.ColumnName = "ST_DATE"
        '
        'DataColumn122
        '
        Me.DataColumn122.ColumnName = "ST_DETAIL"
        '
        'DataColumn123
        '
        Me.DataColumn123.ColumnName = "DEPRE_DATE"
        '
        'DataColumn124
        '
        Me.DataColumn124.ColumnName = "LIFE"
        '
        'importedOldAssetTable
        '
        Me.importedOldAssetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn126})
        Me.importedOldAssetTable.TableName = "ImportedTable"
        '
        'DataColumn126
        '
        Me.DataColumn126.ColumnName = "OLD_ASSET_NO"
        '
        'GridView1
        '
        Me.GridView1.Appearance.FocusedCell.BackColor = System.Drawing.Color.MediumBlue
        Me.GridView1.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.GridView1.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView1.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colASSET_NO})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsCustomization.AllowColumnMoving = False
        Me.GridView1.OptionsCustomization.AllowColumnResizing = False
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colASSET_NO
        '
        Me.colASSET_NO.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colASSET_NO.AppearanceHeader.Options.UseFont = True
        Me.colASSET_NO.AppearanceHeader.Options.UseTextOptions = True
        Me.colASSET_NO.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colASSET_NO.Caption = "Asset No."
        Me.colASSET_NO.FieldName = "ASSET_NO"
        Me.colASSET_NO.Name = "colASSET_NO"
        Me.colASSET_NO.OptionsColumn.AllowEdit = False
        Me.colASSET_NO.Visible = True
        Me.colASSET_NO.VisibleIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl1.Controls.Add(Me.GridControl2)
        Me.PanelControl1.Controls.Add(Me.GroupControl1)
        Me.PanelControl1.Location = New System.Drawing.Point(191, 61)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(856, 526)
        Me.PanelControl1.TabIndex = 3
        Me.PanelControl1.Text = "PanelControl1"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(173, 6)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(421, 38)
        Me.XtraTabControl1.TabIndex = 1
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        Me.XtraTabControl1.Visible = False
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.tbxStDetail)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl22)
        Me.XtraTabPage1.Controls.Add(Me.tbxStDate)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl21)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl20)
        Me.XtraTabPage1.Controls.Add(Me.tbxLife)
        Me.XtraTabPage1.Controls.Add(Me.tbxStatus)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl19)
        Me.XtraTabPage1.Controls.Add(Me.tbxDepreType)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl18)
        Me.XtraTabPage1.Controls.Add(Me.tbxRemark)
        Me.XtraTabPage1.Controls.Add(Me.tbxScrapValue)
        Me.XtraTabPage1.Controls.Add(Me.tbxPrice)
        Me.XtraTabPage1.Controls.Add(Me.tbxQty)
        Me.XtraTabPage1.Controls.Add(Me.tbxObjectName)
        Me.XtraTabPage1.Controls.Add(Me.tbxVendor)
        Me.XtraTabPage1.Controls.Add(Me.tbxBuyDate)
        Me.XtraTabPage1.Controls.Add(Me.tbxDepreRate)
        Me.XtraTabPage1.Controls.Add(Me.tbxACode)
        Me.XtraTabPage1.Controls.Add(Me.tbxAssetNo)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl11)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl9)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage1.Controls.Add(Me.label2)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(412, 7)
        Me.XtraTabPage1.Text = "Asset Info."
        '
        'tbxStDetail
        '
        Me.tbxStDetail.Location = New System.Drawing.Point(99, 289)
        Me.tbxStDetail.Name = "tbxStDetail"
        Me.tbxStDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.tbxStDetail.Size = New System.Drawing.Size(81, 20)
        Me.tbxStDetail.TabIndex = 54
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(16, 293)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl22.TabIndex = 53
        Me.LabelControl22.Text = "Status Detail :"
        '
        'tbxStDate
        '
        Me.tbxStDate.Enabled = False
        Me.tbxStDate.Location = New System.Drawing.Point(99, 268)
        Me.tbxStDate.Name = "tbxStDate"
        Me.tbxStDate.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxStDate.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStDate.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxStDate.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxStDate.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxStDate.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxStDate.Size = New System.Drawing.Size(81, 20)
        Me.tbxStDate.TabIndex = 52
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(22, 272)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl21.TabIndex = 51
        Me.LabelControl21.Text = "Status Date :"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(197, 83)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl20.TabIndex = 50
        Me.LabelControl20.Text = "Life :"
        '
        'tbxLife
        '
        Me.tbxLife.Enabled = False
        Me.tbxLife.Location = New System.Drawing.Point(229, 79)
        Me.tbxLife.Name = "tbxLife"
        Me.tbxLife.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxLife.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLife.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxLife.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxLife.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxLife.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxLife.Size = New System.Drawing.Size(53, 20)
        Me.tbxLife.TabIndex = 49
        '
        'tbxStatus
        '
        Me.tbxStatus.Enabled = False
        Me.tbxStatus.Location = New System.Drawing.Point(99, 247)
        Me.tbxStatus.Name = "tbxStatus"
        Me.tbxStatus.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxStatus.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStatus.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxStatus.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxStatus.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxStatus.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxStatus.Size = New System.Drawing.Size(152, 20)
        Me.tbxStatus.TabIndex = 47
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(52, 251)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl19.TabIndex = 46
        Me.LabelControl19.Text = "Status :"
        '
        'tbxDepreType
        '
        Me.tbxDepreType.Enabled = False
        Me.tbxDepreType.Location = New System.Drawing.Point(99, 226)
        Me.tbxDepreType.Name = "tbxDepreType"
        Me.tbxDepreType.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxDepreType.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDepreType.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxDepreType.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxDepreType.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxDepreType.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxDepreType.Size = New System.Drawing.Size(152, 20)
        Me.tbxDepreType.TabIndex = 45
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(24, 231)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl18.TabIndex = 44
        Me.LabelControl18.Text = "Depre Type :"
        '
        'tbxRemark
        '
        Me.tbxRemark.Enabled = False
        Me.tbxRemark.Location = New System.Drawing.Point(99, 205)
        Me.tbxRemark.Name = "tbxRemark"
        Me.tbxRemark.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxRemark.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxRemark.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxRemark.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxRemark.Size = New System.Drawing.Size(271, 20)
        Me.tbxRemark.TabIndex = 43
        '
        'tbxScrapValue
        '
        Me.tbxScrapValue.Enabled = False
        Me.tbxScrapValue.Location = New System.Drawing.Point(99, 184)
        Me.tbxScrapValue.Name = "tbxScrapValue"
        Me.tbxScrapValue.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxScrapValue.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxScrapValue.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxScrapValue.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxScrapValue.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxScrapValue.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxScrapValue.Size = New System.Drawing.Size(152, 20)
        Me.tbxScrapValue.TabIndex = 41
        '
        'tbxPrice
        '
        Me.tbxPrice.Enabled = False
        Me.tbxPrice.Location = New System.Drawing.Point(99, 163)
        Me.tbxPrice.Name = "tbxPrice"
        Me.tbxPrice.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxPrice.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPrice.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxPrice.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxPrice.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxPrice.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxPrice.Size = New System.Drawing.Size(152, 20)
        Me.tbxPrice.TabIndex = 40
        '
        'tbxQty
        '
        Me.tbxQty.Enabled = False
        Me.tbxQty.Location = New System.Drawing.Point(99, 142)
        Me.tbxQty.Name = "tbxQty"
        Me.tbxQty.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxQty.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxQty.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxQty.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxQty.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxQty.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxQty.Properties.DisplayFormat.FormatString = "n"
        Me.tbxQty.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxQty.Size = New System.Drawing.Size(81, 20)
        Me.tbxQty.TabIndex = 39
        '
        'tbxObjectName
        '
        Me.tbxObjectName.Enabled = False
        Me.tbxObjectName.Location = New System.Drawing.Point(99, 121)
        Me.tbxObjectName.Name = "tbxObjectName"
        Me.tbxObjectName.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxObjectName.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxObjectName.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxObjectName.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxObjectName.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxObjectName.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxObjectName.Size = New System.Drawing.Size(271, 20)
        Me.tbxObjectName.TabIndex = 38
        '
        'tbxVendor
        '
        Me.tbxVendor.Enabled = False
        Me.tbxVendor.Location = New System.Drawing.Point(99, 100)
        Me.tbxVendor.Name = "tbxVendor"
        Me.tbxVendor.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxVendor.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxVendor.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxVendor.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxVendor.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxVendor.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxVendor.Size = New System.Drawing.Size(271, 20)
        Me.tbxVendor.TabIndex = 37
        '
        'tbxBuyDate
        '
        Me.tbxBuyDate.Enabled = False
        Me.tbxBuyDate.Location = New System.Drawing.Point(99, 79)
        Me.tbxBuyDate.Name = "tbxBuyDate"
        Me.tbxBuyDate.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxBuyDate.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxBuyDate.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxBuyDate.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxBuyDate.Size = New System.Drawing.Size(81, 20)
        Me.tbxBuyDate.TabIndex = 36
        '
        'tbxDepreRate
        '
        Me.tbxDepreRate.Enabled = False
        Me.tbxDepreRate.Location = New System.Drawing.Point(99, 58)
        Me.tbxDepreRate.Name = "tbxDepreRate"
        Me.tbxDepreRate.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxDepreRate.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDepreRate.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxDepreRate.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxDepreRate.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxDepreRate.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxDepreRate.Size = New System.Drawing.Size(81, 20)
        Me.tbxDepreRate.TabIndex = 35
        '
        'tbxACode
        '
        Me.tbxACode.Enabled = False
        Me.tbxACode.Location = New System.Drawing.Point(99, 37)
        Me.tbxACode.Name = "tbxACode"
        Me.tbxACode.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxACode.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxACode.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxACode.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxACode.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxACode.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxACode.Size = New System.Drawing.Size(81, 20)
        Me.tbxACode.TabIndex = 34
        '
        'tbxAssetNo
        '
        Me.tbxAssetNo.Enabled = False
        Me.tbxAssetNo.Location = New System.Drawing.Point(99, 16)
        Me.tbxAssetNo.Name = "tbxAssetNo"
        Me.tbxAssetNo.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxAssetNo.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAssetNo.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAssetNo.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAssetNo.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAssetNo.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAssetNo.Size = New System.Drawing.Size(152, 20)
        Me.tbxAssetNo.TabIndex = 33
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(42, 209)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "Remark :"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(21, 188)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl9.TabIndex = 30
        Me.LabelControl9.Text = "Scrap Value :"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(59, 167)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl8.TabIndex = 29
        Me.LabelControl8.Text = "Price :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(67, 146)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl7.TabIndex = 28
        Me.LabelControl7.Text = "Qty :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(15, 125)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl6.TabIndex = 27
        Me.LabelControl6.Text = "Object Name :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(47, 104)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "Vendor :"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(36, 83)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl4.TabIndex = 25
        Me.LabelControl4.Text = "Buy Date :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(23, 62)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl3.TabIndex = 24
        Me.LabelControl3.Text = "Depre Rate :"
        '
        'label2
        '
        Me.label2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.Appearance.Options.UseFont = True
        Me.label2.Location = New System.Drawing.Point(51, 41)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(42, 13)
        Me.label2.TabIndex = 23
        Me.label2.Text = "ACode :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(36, 19)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl1.TabIndex = 22
        Me.LabelControl1.Text = "Asset No :"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.LabelControl17)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl15)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl14)
        Me.XtraTabPage2.Controls.Add(Me.tbxALLDEPRE)
        Me.XtraTabPage2.Controls.Add(Me.tbxYear)
        Me.XtraTabPage2.Controls.Add(Me.btnNext)
        Me.XtraTabPage2.Controls.Add(Me.btnBack)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage2.Controls.Add(Me.tbxDEC)
        Me.XtraTabPage2.Controls.Add(Me.tbxNOV)
        Me.XtraTabPage2.Controls.Add(Me.tbxOCT)
        Me.XtraTabPage2.Controls.Add(Me.tbxSEP)
        Me.XtraTabPage2.Controls.Add(Me.tbxAUG)
        Me.XtraTabPage2.Controls.Add(Me.tbxJUL)
        Me.XtraTabPage2.Controls.Add(Me.tbxJUN)
        Me.XtraTabPage2.Controls.Add(Me.tbxMAY)
        Me.XtraTabPage2.Controls.Add(Me.tbxAPR)
        Me.XtraTabPage2.Controls.Add(Me.tbxMAR)
        Me.XtraTabPage2.Controls.Add(Me.tbxFEB)
        Me.XtraTabPage2.Controls.Add(Me.tbxJAN)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit20)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit21)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit22)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit23)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit16)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit17)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit18)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit19)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit14)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit15)
        Me.XtraTabPage2.Controls.Add(Me.TextEdit13)
        Me.XtraTabPage2.Controls.Add(Me.textbox2)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl12)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(494, 316)
        Me.XtraTabPage2.Text = "Depre. History"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(13, 13)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(31, 16)
        Me.LabelControl17.TabIndex = 67
        Me.LabelControl17.Text = "Year"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(345, 300)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl15.TabIndex = 66
        Me.LabelControl15.Text = "Baht"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(75, 300)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl14.TabIndex = 65
        Me.LabelControl14.Text = "Total"
        '
        'tbxALLDEPRE
        '
        Me.tbxALLDEPRE.Enabled = False
        Me.tbxALLDEPRE.Location = New System.Drawing.Point(108, 296)
        Me.tbxALLDEPRE.Name = "tbxALLDEPRE"
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxALLDEPRE.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxALLDEPRE.Size = New System.Drawing.Size(231, 20)
        Me.tbxALLDEPRE.TabIndex = 64
        '
        'tbxYear
        '
        Me.tbxYear.Enabled = False
        Me.tbxYear.Location = New System.Drawing.Point(82, 10)
        Me.tbxYear.Name = "tbxYear"
        Me.tbxYear.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.Appearance.Options.UseFont = True
        Me.tbxYear.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxYear.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbxYear.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxYear.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxYear.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxYear.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxYear.Size = New System.Drawing.Size(70, 22)
        Me.tbxYear.TabIndex = 63
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(155, 9)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(30, 23)
        Me.btnNext.TabIndex = 62
        Me.btnNext.Text = ">"
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(49, 9)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(30, 23)
        Me.btnBack.TabIndex = 60
        Me.btnBack.Text = "<"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(173, 49)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(111, 13)
        Me.LabelControl13.TabIndex = 59
        Me.LabelControl13.Text = "Depreciation (Baht)"
        '
        'tbxDEC
        '
        Me.tbxDEC.Enabled = False
        Me.tbxDEC.Location = New System.Drawing.Point(108, 277)
        Me.tbxDEC.Name = "tbxDEC"
        Me.tbxDEC.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxDEC.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDEC.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxDEC.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxDEC.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxDEC.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxDEC.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxDEC.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxDEC.Size = New System.Drawing.Size(231, 20)
        Me.tbxDEC.TabIndex = 58
        '
        'tbxNOV
        '
        Me.tbxNOV.Enabled = False
        Me.tbxNOV.Location = New System.Drawing.Point(108, 258)
        Me.tbxNOV.Name = "tbxNOV"
        Me.tbxNOV.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxNOV.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxNOV.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxNOV.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxNOV.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxNOV.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxNOV.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxNOV.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxNOV.Size = New System.Drawing.Size(231, 20)
        Me.tbxNOV.TabIndex = 57
        '
        'tbxOCT
        '
        Me.tbxOCT.Enabled = False
        Me.tbxOCT.Location = New System.Drawing.Point(108, 239)
        Me.tbxOCT.Name = "tbxOCT"
        Me.tbxOCT.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxOCT.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOCT.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxOCT.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxOCT.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxOCT.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxOCT.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxOCT.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxOCT.Size = New System.Drawing.Size(231, 20)
        Me.tbxOCT.TabIndex = 56
        '
        'tbxSEP
        '
        Me.tbxSEP.Enabled = False
        Me.tbxSEP.Location = New System.Drawing.Point(108, 220)
        Me.tbxSEP.Name = "tbxSEP"
        Me.tbxSEP.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxSEP.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxSEP.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxSEP.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxSEP.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxSEP.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxSEP.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxSEP.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxSEP.Size = New System.Drawing.Size(231, 20)
        Me.tbxSEP.TabIndex = 55
        '
        'tbxAUG
        '
        Me.tbxAUG.Enabled = False
        Me.tbxAUG.Location = New System.Drawing.Point(108, 201)
        Me.tbxAUG.Name = "tbxAUG"
        Me.tbxAUG.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxAUG.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAUG.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAUG.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAUG.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAUG.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAUG.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxAUG.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAUG.Size = New System.Drawing.Size(231, 20)
        Me.tbxAUG.TabIndex = 54
        '
        'tbxJUL
        '
        Me.tbxJUL.Enabled = False
        Me.tbxJUL.Location = New System.Drawing.Point(108, 182)
        Me.tbxJUL.Name = "tbxJUL"
        Me.tbxJUL.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxJUL.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxJUL.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxJUL.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxJUL.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxJUL.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxJUL.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxJUL.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJUL.Size = New System.Drawing.Size(231, 20)
        Me.tbxJUL.TabIndex = 53
        '
        'tbxJUN
        '
        Me.tbxJUN.Enabled = False
        Me.tbxJUN.Location = New System.Drawing.Point(108, 163)
        Me.tbxJUN.Name = "tbxJUN"
        Me.tbxJUN.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxJUN.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxJUN.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxJUN.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxJUN.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxJUN.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxJUN.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxJUN.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJUN.Size = New System.Drawing.Size(231, 20)
        Me.tbxJUN.TabIndex = 52
        '
        'tbxMAY
        '
        Me.tbxMAY.Enabled = False
        Me.tbxMAY.Location = New System.Drawing.Point(108, 144)
        Me.tbxMAY.Name = "tbxMAY"
        Me.tbxMAY.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxMAY.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxMAY.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxMAY.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxMAY.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxMAY.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxMAY.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxMAY.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxMAY.Size = New System.Drawing.Size(231, 20)
        Me.tbxMAY.TabIndex = 51
        '
        'tbxAPR
        '
        Me.tbxAPR.Enabled = False
        Me.tbxAPR.Location = New System.Drawing.Point(108, 125)
        Me.tbxAPR.Name = "tbxAPR"
        Me.tbxAPR.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxAPR.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAPR.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxAPR.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxAPR.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxAPR.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxAPR.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxAPR.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxAPR.Size = New System.Drawing.Size(231, 20)
        Me.tbxAPR.TabIndex = 50
        '
        'tbxMAR
        '
        Me.tbxMAR.Enabled = False
        Me.tbxMAR.Location = New System.Drawing.Point(108, 106)
        Me.tbxMAR.Name = "tbxMAR"
        Me.tbxMAR.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxMAR.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxMAR.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxMAR.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxMAR.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxMAR.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxMAR.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxMAR.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxMAR.Size = New System.Drawing.Size(231, 20)
        Me.tbxMAR.TabIndex = 49
        '
        'tbxFEB
        '
        Me.tbxFEB.Enabled = False
        Me.tbxFEB.Location = New System.Drawing.Point(108, 87)
        Me.tbxFEB.Name = "tbxFEB"
        Me.tbxFEB.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxFEB.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxFEB.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxFEB.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxFEB.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxFEB.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxFEB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxFEB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxFEB.Size = New System.Drawing.Size(231, 20)
        Me.tbxFEB.TabIndex = 48
        '
        'tbxJAN
        '
        Me.tbxJAN.Enabled = False
        Me.tbxJAN.Location = New System.Drawing.Point(108, 68)
        Me.tbxJAN.Name = "tbxJAN"
        Me.tbxJAN.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.tbxJAN.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxJAN.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.tbxJAN.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.tbxJAN.Properties.AppearanceDisabled.Options.UseFont = True
        Me.tbxJAN.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.tbxJAN.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.tbxJAN.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxJAN.Size = New System.Drawing.Size(231, 20)
        Me.tbxJAN.TabIndex = 47
        '
        'TextEdit20
        '
        Me.TextEdit20.EditValue = "ธันวาคม"
        Me.TextEdit20.Enabled = False
        Me.TextEdit20.Location = New System.Drawing.Point(39, 277)
        Me.TextEdit20.Name = "TextEdit20"
        Me.TextEdit20.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit20.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit20.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit20.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit20.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit20.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit20.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit20.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit20.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit20.TabIndex = 46
        '
        'TextEdit21
        '
        Me.TextEdit21.EditValue = "พฤศจิกายน"
        Me.TextEdit21.Enabled = False
        Me.TextEdit21.Location = New System.Drawing.Point(39, 258)
        Me.TextEdit21.Name = "TextEdit21"
        Me.TextEdit21.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit21.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit21.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit21.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit21.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit21.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit21.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit21.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit21.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit21.TabIndex = 45
        '
        'TextEdit22
        '
        Me.TextEdit22.EditValue = "ตุลาคม"
        Me.TextEdit22.Enabled = False
        Me.TextEdit22.Location = New System.Drawing.Point(39, 239)
        Me.TextEdit22.Name = "TextEdit22"
        Me.TextEdit22.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit22.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit22.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit22.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit22.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit22.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit22.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit22.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit22.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit22.TabIndex = 44
        '
        'TextEdit23
        '
        Me.TextEdit23.EditValue = "กันยานยน"
        Me.TextEdit23.Enabled = False
        Me.TextEdit23.Location = New System.Drawing.Point(39, 220)
        Me.TextEdit23.Name = "TextEdit23"
        Me.TextEdit23.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit23.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit23.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit23.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit23.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit23.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit23.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit23.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit23.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit23.TabIndex = 43
        '
        'TextEdit16
        '
        Me.TextEdit16.EditValue = "สิงหาคม"
        Me.TextEdit16.Enabled = False
        Me.TextEdit16.Location = New System.Drawing.Point(39, 201)
        Me.TextEdit16.Name = "TextEdit16"
        Me.TextEdit16.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit16.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit16.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit16.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit16.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit16.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit16.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit16.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit16.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit16.TabIndex = 42
        '
        'TextEdit17
        '
        Me.TextEdit17.EditValue = "กรกฎาคม"
        Me.TextEdit17.Enabled = False
        Me.TextEdit17.Location = New System.Drawing.Point(39, 182)
        Me.TextEdit17.Name = "TextEdit17"
        Me.TextEdit17.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit17.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit17.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit17.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit17.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit17.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit17.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit17.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit17.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit17.TabIndex = 41
        '
        'TextEdit18
        '
        Me.TextEdit18.EditValue = "มิถุนายน"
        Me.TextEdit18.Enabled = False
        Me.TextEdit18.Location = New System.Drawing.Point(39, 163)
        Me.TextEdit18.Name = "TextEdit18"
        Me.TextEdit18.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit18.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit18.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit18.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit18.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit18.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit18.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit18.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit18.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit18.TabIndex = 40
        '
        'TextEdit19
        '
        Me.TextEdit19.EditValue = "พฤษภาคม"
        Me.TextEdit19.Enabled = False
        Me.TextEdit19.Location = New System.Drawing.Point(39, 144)
        Me.TextEdit19.Name = "TextEdit19"
        Me.TextEdit19.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit19.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit19.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit19.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit19.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit19.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit19.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit19.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit19.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit19.TabIndex = 39
        '
        'TextEdit14
        '
        Me.TextEdit14.EditValue = "เมษายน"
        Me.TextEdit14.Enabled = False
        Me.TextEdit14.Location = New System.Drawing.Point(39, 125)
        Me.TextEdit14.Name = "TextEdit14"
        Me.TextEdit14.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit14.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit14.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit14.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit14.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit14.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit14.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit14.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit14.TabIndex = 38
        '
        'TextEdit15
        '
        Me.TextEdit15.EditValue = "มีนาคม"
        Me.TextEdit15.Enabled = False
        Me.TextEdit15.Location = New System.Drawing.Point(39, 106)
        Me.TextEdit15.Name = "TextEdit15"
        Me.TextEdit15.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit15.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit15.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit15.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit15.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit15.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit15.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit15.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit15.TabIndex = 37
        '
        'TextEdit13
        '
        Me.TextEdit13.EditValue = "กุมภาพันธ์"
        Me.TextEdit13.Enabled = False
        Me.TextEdit13.Location = New System.Drawing.Point(39, 87)
        Me.TextEdit13.Name = "TextEdit13"
        Me.TextEdit13.Properties.Appearance.Options.UseTextOptions = True
        Me.TextEdit13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TextEdit13.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.TextEdit13.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextEdit13.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.TextEdit13.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.TextEdit13.Properties.AppearanceDisabled.Options.UseFont = True
        Me.TextEdit13.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.TextEdit13.Size = New System.Drawing.Size(70, 20)
        Me.TextEdit13.TabIndex = 36
        '
        'textbox2
        '
        Me.textbox2.EditValue = "มกราคม"
        Me.textbox2.Enabled = False
        Me.textbox2.Location = New System.Drawing.Point(39, 68)
        Me.textbox2.Name = "textbox2"
        Me.textbox2.Properties.Appearance.Options.UseTextOptions = True
        Me.textbox2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.textbox2.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.textbox2.Properties.AppearanceDisabled.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textbox2.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.textbox2.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.textbox2.Properties.AppearanceDisabled.Options.UseFont = True
        Me.textbox2.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.textbox2.Size = New System.Drawing.Size(70, 20)
        Me.textbox2.TabIndex = 35
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(56, 49)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl12.TabIndex = 23
        Me.LabelControl12.Text = "Month"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.XtraTabControl1)
        Me.GroupControl1.Controls.Add(Me.lblProgress2)
        Me.GroupControl1.Controls.Add(Me.ProgressBarControl2)
        Me.GroupControl1.Controls.Add(Me.lblProgress)
        Me.GroupControl1.Controls.Add(Me.ProgressBarControl1)
        Me.GroupControl1.Controls.Add(Me.btnAutoTransfer)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Controls.Add(Me.lkupLocation)
        Me.GroupControl1.Controls.Add(Me.lkupGroup)
        Me.GroupControl1.Controls.Add(Me.lkupType)
        Me.GroupControl1.Controls.Add(Me.btnTransfer)
        Me.GroupControl1.Location = New System.Drawing.Point(6, 6)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        Me.GroupControl1.Size = New System.Drawing.Size(845, 162)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "GroupControl1"
        '
        'lblProgress2
        '
        Me.lblProgress2.Location = New System.Drawing.Point(7, 123)
        Me.lblProgress2.Name = "lblProgress2"
        Me.lblProgress2.Size = New System.Drawing.Size(72, 13)
        Me.lblProgress2.TabIndex = 12
        Me.lblProgress2.Text = "LabelControl23"
        '
        'ProgressBarControl2
        '
        Me.ProgressBarControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl2.Location = New System.Drawing.Point(7, 139)
        Me.ProgressBarControl2.Name = "ProgressBarControl2"
        Me.ProgressBarControl2.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl2.Properties.ShowTitle = True
        Me.ProgressBarControl2.Size = New System.Drawing.Size(834, 18)
        Me.ProgressBarControl2.TabIndex = 11
        '
        'lblProgress
        '
        Me.lblProgress.Location = New System.Drawing.Point(7, 80)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(72, 13)
        Me.lblProgress.TabIndex = 10
        Me.lblProgress.Text = "LabelControl23"
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarControl1.Location = New System.Drawing.Point(7, 99)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Properties.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.ProgressBarControl1.Properties.ShowTitle = True
        Me.ProgressBarControl1.Size = New System.Drawing.Size(834, 18)
        Me.ProgressBarControl1.TabIndex = 9
        '
        'btnAutoTransfer
        '
        Me.btnAutoTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoTransfer.Location = New System.Drawing.Point(714, 46)
        Me.btnAutoTransfer.Name = "btnAutoTransfer"
        Me.btnAutoTransfer.Size = New System.Drawing.Size(124, 28)
        Me.btnAutoTransfer.TabIndex = 8
        Me.btnAutoTransfer.Text = "Auto Transfer"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(7, 57)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl16.TabIndex = 7
        Me.LabelControl16.Text = "Location :"
        Me.LabelControl16.Visible = False
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(21, 33)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl10.TabIndex = 6
        Me.LabelControl10.Text = "Group :"
        Me.LabelControl10.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(27, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Type :"
        Me.LabelControl2.Visible = False
        '
        'lkupLocation
        '
        Me.lkupLocation.Location = New System.Drawing.Point(67, 54)
        Me.lkupLocation.Name = "lkupLocation"
        Me.lkupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupLocation.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_NAME_ENG", "Name", 120)})
        Me.lkupLocation.Properties.NullText = ""
        Me.lkupLocation.Size = New System.Drawing.Size(100, 20)
        Me.lkupLocation.TabIndex = 4
        Me.lkupLocation.Visible = False
        '
        'lkupGroup
        '
        Me.lkupGroup.Location = New System.Drawing.Point(67, 30)
        Me.lkupGroup.Name = "lkupGroup"
        Me.lkupGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_NAME_ENG", "Name", 120)})
        Me.lkupGroup.Properties.NullText = ""
        Me.lkupGroup.Size = New System.Drawing.Size(100, 20)
        Me.lkupGroup.TabIndex = 3
        Me.lkupGroup.Visible = False
        '
        'lkupType
        '
        Me.lkupType.Location = New System.Drawing.Point(67, 6)
        Me.lkupType.Name = "lkupType"
        Me.lkupType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupType.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_NAME_ENG", "Name (ENG)", 90)})
        Me.lkupType.Properties.NullText = ""
        Me.lkupType.Size = New System.Drawing.Size(100, 20)
        Me.lkupType.TabIndex = 2
        Me.lkupType.Visible = False
        '
        'btnTransfer
        '
        Me.btnTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTransfer.Location = New System.Drawing.Point(714, 5)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(124, 28)
        Me.btnTransfer.TabIndex = 1
        Me.btnTransfer.Text = "Manual Transfer"
        Me.btnTransfer.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(0, 63)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(190, 31)
        Me.btnLoad.TabIndex = 4
        Me.btnLoad.Text = "Load Data"
        '
        'assetDS
        '
        Me.assetDS.DataSetName = "NewDataSet"
        Me.assetDS.Tables.AddRange(New System.Data.DataTable() {Me.assetTable, Me.typeTable, Me.groupTable, Me.locationTable})
        '
        'assetTable
        '
        Me.assetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54, Me.DataColumn55, Me.DataColumn56, Me.DataColumn57, Me.DataColumn58, Me.DataColumn59, Me.DataColumn60, Me.DataColumn61, Me.DataColumn62, Me.DataColumn63, Me.DataColumn64, Me.DataColumn65, Me.DataColumn66, Me.DataColumn67, Me.DataColumn68, Me.DataColumn69, Me.DataColumn70, Me.DataColumn71, Me.DataColumn72, Me.DataColumn73, Me.DataColumn74, Me.DataColumn75, Me.DataColumn76, Me.DataColumn77, Me.DataColumn78, Me.DataColumn79, Me.DataColumn80, Me.DataColumn81, Me.DataColumn82, Me.DataColumn83, Me.DataColumn84, Me.DataColumn85, Me.DataColumn86, Me.DataColumn87})
        Me.assetTable.TableName = "assetTable"
        '
        'DataColumn49
        '
        Me.DataColumn49.ColumnName = "ASSET_CODE"
        '
        'DataColumn50
        '
        Me.DataColumn50.ColumnName = "ASSET_TYPE"
        '
        'DataColumn51
        '
        Me.DataColumn51.ColumnName = "ASSET_GROUP"
        '
        'DataColumn52
        '
        Me.DataColumn52.ColumnName = "ASSET_LOCATION"
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "RESP_USER_ID"
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = "AC_CODE"
        '
        'DataColumn55
        '
        Me.DataColumn55.ColumnName = "AC_CODE_DEPRE"
        '
        'DataColumn56
        '
        Me.DataColumn56.ColumnName = "AC_CODE_ACC"
        '
        'DataColumn57
        '
        Me.DataColumn57.ColumnName = "PURCHASE_CODE"
        '
        'DataColumn58
        '
        Me.DataColumn58.ColumnName = "MODEL_THA"
        '
        'DataColumn59
        '
        Me.DataColumn59.ColumnName = "MODEL_ENG"
        '
        'DataColumn60
        '
        Me.DataColumn60.ColumnName = "QTY"
        '
        'DataColumn61
        '
        Me.DataColumn61.ColumnName = "BUY_PRICE"
        '
        'DataColumn62
        '
        Me.DataColumn62.ColumnName = "CAL_PRICE"
        '
        'DataColumn63
        '
        Me.DataColumn63.ColumnName = "BUY_DATE"
        '
        'DataColumn64
        '
        Me.DataColumn64.ColumnName = "LIFE"
        '
        'DataColumn65
        '
        Me.DataColumn65.ColumnName = "EXPIRE_DATE"
        '
        'DataColumn66
        '
        Me.DataColumn66.ColumnName = "REFERENCE"
        '
        'DataColumn67
        '
        Me.DataColumn67.ColumnName = "REMARK"
        '
        'DataColumn68
        '
        Me.DataColumn68.ColumnName = "IMAGE"
        Me.DataColumn68.DataType = GetType(Byte())
        '
        'DataColumn69
        '
        Me.DataColumn69.ColumnName = "STATUS"
        '
        'DataColumn70
        '
        Me.DataColumn70.ColumnName = "STATUS_DATE"
        '
        'DataColumn71
        '
        Me.DataColumn71.ColumnName = "STATUS_DETAIL"
        '
        'DataColumn72
        '
        Me.DataColumn72.ColumnName = "INSTALL_DATE"
        '
        'DataColumn73
        '
        Me.DataColumn73.ColumnName = "CANCEL_FLAG"
        '
        'DataColumn74
        '
        Me.DataColumn74.ColumnName = "OLD_ASSET_CODE"
        '
        'DataColumn75
        '
        Me.DataColumn75.ColumnName = "DEPRE_TYPE"
        '
        'DataColumn76
        '
        Me.DataColumn76.ColumnName = "DEPRE_RATE"
        '
        'DataColumn77
        '
        Me.DataColumn77.ColumnName = "DEPRE_DATE"
        '
        'DataColumn78
        '
        Me.DataColumn78.ColumnName = "DEPRE_TOTAL"
        '
        'DataColumn79
        '
        Me.DataColumn79.ColumnName = "DIV_FLAG"
        '
        'DataColumn80
        '
        Me.DataColumn80.ColumnName = "SCRAP_VALUE"
        '
        'DataColumn81
        '
        Me.DataColumn81.ColumnName = "SCRAP_FLAG"
        '
        'DataColumn82
        '
        Me.DataColumn82.ColumnName = "TRANS_FLAG"
        '
        'DataColumn83
        '
        Me.DataColumn83.ColumnName = "USER_ID"
        '
        'DataColumn84
        '
        Me.DataColumn84.ColumnName = "UPDATE_TIME"
        '
        'DataColumn85
        '
        Me.DataColumn85.ColumnName = "AC_CODE_NAME"
        '
        'DataColumn86
        '
        Me.DataColumn86.ColumnName = "AC_CODE_DEPRE_NAME"
        '
        'DataColumn87
        '
        Me.DataColumn87.ColumnName = "AC_CODE_ACC_NAME"
        '
        'typeTable
        '
        Me.typeTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn88, Me.DataColumn89})
        Me.typeTable.TableName = "typeTable"
        '
        'DataColumn88
        '
        Me.DataColumn88.ColumnName = "TYPE_ID"
        '
        'DataColumn89
        '
        Me.DataColumn89.ColumnName = "TYPE_NAME_ENG"
        '
        'groupTable
        '
        Me.groupTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn90, Me.DataColumn91, Me.DataColumn92})
        Me.groupTable.TableName = "groupTable"
        '
        'DataColumn90
        '
        Me.DataColumn90.ColumnName = "GROUP_ID"
        '
        'DataColumn91
        '
        Me.DataColumn91.ColumnName = "TYPE_ID"
        '
        'DataColumn92
        '
        Me.DataColumn92.ColumnName = "GROUP_NAME_ENG"
        '
        'locationTable
        '
        Me.locationTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn93, Me.DataColumn94})
        Me.locationTable.TableName = "locationTable"
        '
        'DataColumn93
        '
        Me.DataColumn93.ColumnName = "LOCATION_ID"
        '
        'DataColumn94
        '
        Me.DataColumn94.ColumnName = "LOCATION_NAME_ENG"
        '
        'lblTotalOldRec
        '
        Me.lblTotalOldRec.Location = New System.Drawing.Point(3, 98)
        Me.lblTotalOldRec.Name = "lblTotalOldRec"
        Me.lblTotalOldRec.Size = New System.Drawing.Size(72, 13)
        Me.lblTotalOldRec.TabIndex = 5
        Me.lblTotalOldRec.Text = "LabelControl23"
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl2.DataMember = "depreHistTable"
        Me.GridControl2.DataSource = Me.DataSet1
        '
        'GridControl2.EmbeddedNavigator
        '
        Me.GridControl2.EmbeddedNavigator.Name = ""
        Me.GridControl2.Location = New System.Drawing.Point(6, 175)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(845, 351)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2, Me.GridView3})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colASSET_NO1, Me.colYEAR, Me.colBOY_AMOUNT, Me.colEOY_AMOUNT, Me.colALL_DEPRE, Me.colJAN_DEPRE, Me.colFEB_DEPRE, Me.colMAR_DEPRE, Me.colAPR_DEPRE, Me.colMAY_DEPRE, Me.colJUN_DEPRE, Me.colJUL_DEPRE, Me.colAUG_DEPRE, Me.colSEP_DEPRE, Me.colOCT_DEPRE, Me.colNOV_DEPRE, Me.colDEC_DEPRE})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridControl2
        Me.GridView3.Name = "GridView3"
        '
        'colASSET_NO1
        '
        Me.colASSET_NO1.Caption = "ASSET_NO"
        Me.colASSET_NO1.FieldName = "ASSET_NO"
        Me.colASSET_NO1.Name = "colASSET_NO1"
        Me.colASSET_NO1.Visible = True
        Me.colASSET_NO1.VisibleIndex = 0
        '
        'colYEAR
        '
        Me.colYEAR.Caption = "YEAR"
        Me.colYEAR.FieldName = "YEAR"
        Me.colYEAR.Name = "colYEAR"
        Me.colYEAR.Visible = True
        Me.colYEAR.VisibleIndex = 1
        '
        'colBOY_AMOUNT
        '
        Me.colBOY_AMOUNT.Caption = "BOY_AMOUNT"
        Me.colBOY_AMOUNT.FieldName = "BOY_AMOUNT"
        Me.colBOY_AMOUNT.Name = "colBOY_AMOUNT"
        Me.colBOY_AMOUNT.Visible = True
        Me.colBOY_AMOUNT.VisibleIndex = 3
        '
        'colEOY_AMOUNT
        '
        Me.colEOY_AMOUNT.Caption = "EOY_AMOUNT"
        Me.colEOY_AMOUNT.FieldName = "EOY_AMOUNT"
        Me.colEOY_AMOUNT.Name = "colEOY_AMOUNT"
        Me.colEOY_AMOUNT.Visible = True
        Me.colEOY_AMOUNT.VisibleIndex = 4
        '
        'colALL_DEPRE
        '
        Me.colALL_DEPRE.Caption = "ALL_DEPRE"
        Me.colALL_DEPRE.FieldName = "ALL_DEPRE"
        Me.colALL_DEPRE.Name = "colALL_DEPRE"
        Me.colALL_DEPRE.Visible = True
        Me.colALL_DEPRE.VisibleIndex = 5
        '
        'colJAN_DEPRE
        '
        Me.colJAN_DEPRE.Caption = "JAN_DEPRE"
        Me.colJAN_DEPRE.FieldName = "JAN_DEPRE"
        Me.colJAN_DEPRE.Name = "colJAN_DEPRE"
        Me.colJAN_DEPRE.Visible = True
        Me.colJAN_DEPRE.VisibleIndex = 6
        '
        'colFEB_DEPRE
        '
        Me.colFEB_DEPRE.Caption = "FEB_DEPRE"
        Me.colFEB_DEPRE.FieldName = "FEB_DEPRE"
        Me.colFEB_DEPRE.Name = "colFEB_DEPRE"
        Me.colFEB_DEPRE.Visible = True
        Me.colFEB_DEPRE.VisibleIndex = 7
        '
        'colMAR_DEPRE
        '
        Me.colMAR_DEPRE.Caption = "MAR_DEPRE"
        Me.colMAR_DEPRE.FieldName = "MAR_DEPRE"
        Me.colMAR_DEPRE.Name = "colMAR_DEPRE"
        Me.colMAR_DEPRE.Visible = True
        Me.colMAR_DEPRE.VisibleIndex = 8
        '
        'colAPR_DEPRE
        '
        Me.colAPR_DEPRE.Caption = "APR_DEPRE"
        Me.colAPR_DEPRE.FieldName = "APR_DEPRE"
        Me.colAPR_DEPRE.Name = "colAPR_DEPRE"
        Me.colAPR_DEPRE.Visible = True
        Me.colAPR_DEPRE.VisibleIndex = 9
        '
        'colMAY_DEPRE
        '
        Me.colMAY_DEPRE.Caption = "MAY_DEPRE"
        Me.colMAY_DEPRE.FieldName = "MAY_DEPRE"
        Me.colMAY_DEPRE.Name = "colMAY_DEPRE"
        Me.colMAY_DEPRE.Visible = True
        Me.colMAY_DEPRE.VisibleIndex = 10
        '
        'colJUN_DEPRE
        '
        Me.colJUN_DEPRE.Caption = "JUN_DEPRE"
        Me.colJUN_DEPRE.FieldName = "JUN_DEPRE"
        Me.colJUN_DEPRE.Name = "colJUN_DEPRE"
        Me.colJUN_DEPRE.Visible = True
        Me.colJUN_DEPRE.VisibleIndex = 11
        '
        'colJUL_DEPRE
        '
        Me.colJUL_DEPRE.Caption = "JUL_DEPRE"
        Me.colJUL_DEPRE.FieldName = "JUL_DEPRE"
        Me.colJUL_DEPRE.Name = "colJUL_DEPRE"
        Me.colJUL_DEPRE.Visible = True
        Me.colJUL_DEPRE.VisibleIndex = 12
        '
        'colAUG_DEPRE
        '
        Me.colAUG_DEPRE.Caption = "AUG_DEPRE"
        Me.colAUG_DEPRE.FieldName = "AUG_DEPRE"
        Me.colAUG_DEPRE.Name = "colAUG_DEPRE"
        Me.colAUG_DEPRE.Visible = True
        Me.colAUG_DEPRE.VisibleIndex = 13
        '
        'colSEP_DEPRE
        '
        Me.colSEP_DEPRE.Caption = "SEP_DEPRE"
        Me.colSEP_DEPRE.FieldName = "SEP_DEPRE"
        Me.colSEP_DEPRE.Name = "colSEP_DEPRE"
        Me.colSEP_DEPRE.Visible = True
        Me.colSEP_DEPRE.VisibleIndex = 14
        '
        'colOCT_DEPRE
        '
        Me.colOCT_DEPRE.Caption = "OCT_DEPRE"
        Me.colOCT_DEPRE.FieldName = "OCT_DEPRE"
        Me.colOCT_DEPRE.Name = "colOCT_DEPRE"
        Me.colOCT_DEPRE.Visible = True
        Me.colOCT_DEPRE.VisibleIndex = 15
        '
        'colNOV_DEPRE
        '
        Me.colNOV_DEPRE.Caption = "NOV_DEPRE"
        Me.colNOV_DEPRE.FieldName = "NOV_DEPRE"
        Me.colNOV_DEPRE.Name = "colNOV_DEPRE"
        Me.colNOV_DEPRE.Visible = True
        Me.colNOV_DEPRE.VisibleIndex = 16
        '
        'colDEC_DEPRE
        '
        Me.colDEC_DEPRE.Caption = "DEC_DEPRE"
        Me.colDEC_DEPRE.FieldName = "DEC_DEPRE"
        Me.colDEC_DEPRE.Name = "colDEC_DEPRE"
        Me.colDEC_DEPRE.Visible = True
        Me.colDEC_DEPRE.VisibleIndex = 17
        '
        'TRANSFER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1047, 587)
        Me.Controls.Add(Me.lblTotalOldRec)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "TRANSFER"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Old Asset Transfer"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldAssetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.depreHistTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tempDepreTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.transAssetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oldAstStatusTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.importedOldAssetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.tbxStDetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxStDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLife.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxObjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxVendor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepreRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxACode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.tbxALLDEPRE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDEC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxNOV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxOCT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxSEP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAUG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJUL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJUN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMAY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAPR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMAR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxFEB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxJAN.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.textbox2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.ProgressBarControl2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
