<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM06
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AM06))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.TbxPS_NO = New ASSET_MANAGER.textboxSearchPFRF
        Me.BtnImport = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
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
        Me.DT_PURCHASE = New System.Data.DataTable
        Me.DataColumn47 = New System.Data.DataColumn
        Me.DataColumn48 = New System.Data.DataColumn
        Me.DataColumn49 = New System.Data.DataColumn
        Me.DataColumn50 = New System.Data.DataColumn
        Me.DataColumn51 = New System.Data.DataColumn
        Me.DataColumn52 = New System.Data.DataColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colITEM = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn14 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colASSET_CODE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colASSET_TYPE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResType = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colASSET_GROUP = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResGroup = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colASSET_LOCATION = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResLocation = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
        Me.colMODEL_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMODEL_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQTY = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResINT = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
        Me.colBUY_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResDate = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.colBUY_PRICE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResDeciN3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.colCAL_PRICE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCRAP_VALUE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLIFE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEXPIRE_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colREFERENCE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colREMARK = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSTATUS = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.colDEPRE_TYPE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResDepreType = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.colDEPRE_RATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResDeciN2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.colDEPRE_TOTAL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDEPRE_DATE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSCRAP_FLAG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResScrapFlag = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.colDIV_FLAG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.ResDIV = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.DataColumn53 = New System.Data.DataColumn
        Me.DataColumn54 = New System.Data.DataColumn
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DT_PURCHASE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResINT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResDeciN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResDepreType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResDeciN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResScrapFlag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResDIV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = Global.ASSET_MANAGER.My.Resources.Resources.header
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LabelControl34)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(803, 60)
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
        Me.LabelControl34.Size = New System.Drawing.Size(363, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "AM06 : Import Asset from Purchase"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.SplitContainerControl1)
        Me.PanelControl1.Controls.Add(Me.btnSave)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(803, 528)
        Me.PanelControl1.TabIndex = 2
        Me.PanelControl1.Text = "PanelControl1"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(5, 6)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TbxPS_NO)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.BtnImport)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl2)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.LabelControl13)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(793, 469)
        Me.SplitContainerControl1.SplitterPosition = 226
        Me.SplitContainerControl1.TabIndex = 0
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'TbxPS_NO
        '
        Me.TbxPS_NO.Location = New System.Drawing.Point(217, 3)
        Me.TbxPS_NO.Name = "TbxPS_NO"
        Me.TbxPS_NO.Size = New System.Drawing.Size(190, 23)
        Me.TbxPS_NO.TabIndex = 7
        '
        'BtnImport
        '
        Me.BtnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnImport.Appearance.Options.UseFont = True
        Me.BtnImport.Image = CType(resources.GetObject("BtnImport.Image"), System.Drawing.Image)
        Me.BtnImport.Location = New System.Drawing.Point(340, 187)
        Me.BtnImport.Name = "BtnImport"
        Me.BtnImport.Size = New System.Drawing.Size(106, 34)
        Me.BtnImport.TabIndex = 2
        Me.BtnImport.Text = "Import"
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl2.DataMember = "DT_PURCHASE"
        Me.GridControl2.DataSource = Me.assetDS
        '
        'GridControl2.EmbeddedNavigator
        '
        Me.GridControl2.EmbeddedNavigator.Name = ""
        Me.GridControl2.Location = New System.Drawing.Point(1, 32)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(787, 149)
        Me.GridControl2.TabIndex = 1
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'assetDS
        '
        Me.assetDS.DataSetName = "NewDataSet"
        Me.assetDS.Tables.AddRange(New System.Data.DataTable() {Me.assetTable, Me.typeTable, Me.groupTable, Me.locationTable, Me.DT_PURCHASE})
        '
        'assetTable
        '
        Me.assetTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26, Me.DataColumn27, Me.DataColumn28, Me.DataColumn29, Me.DataColumn30, Me.DataColumn31, Me.DataColumn32, Me.DataColumn33, Me.DataColumn34, Me.DataColumn35, Me.DataColumn36, Me.DataColumn44, Me.DataColumn45, Me.DataColumn46, Me.DataColumn53, Me.DataColumn54})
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
        'DT_PURCHASE
        '
        Me.DT_PURCHASE.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52})
        Me.DT_PURCHASE.TableName = "DT_PURCHASE"
        '
        'DataColumn47
        '
        Me.DataColumn47.ColumnName = "ITEM"
        '
        'DataColumn48
        '
        Me.DataColumn48.ColumnName = "BUY_DATE"
        '
        'DataColumn49
        '
        Me.DataColumn49.ColumnName = "MODEL_THA"
        '
        'DataColumn50
        '
        Me.DataColumn50.ColumnName = "MODEL_ENG"
        '
        'DataColumn51
        '
        Me.DataColumn51.ColumnName = "QTY"
        Me.DataColumn51.DataType = GetType(Integer)
        '
        'DataColumn52
        '
        Me.DataColumn52.ColumnName = "BUY_PRICE"
        Me.DataColumn52.DataType = GetType(Decimal)
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView2.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colITEM, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn14, Me.GridColumn12})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsCustomization.AllowFilter = False
        Me.GridView2.OptionsCustomization.AllowGroup = False
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.OptionsView.ShowIndicator = False
        '
        'colITEM
        '
        Me.colITEM.Caption = "Item"
        Me.colITEM.FieldName = "ITEM"
        Me.colITEM.Name = "colITEM"
        Me.colITEM.Visible = True
        Me.colITEM.VisibleIndex = 0
        Me.colITEM.Width = 45
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Model (Thai)"
        Me.GridColumn9.FieldName = "MODEL_THA"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 1
        Me.GridColumn9.Width = 146
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Model (English)"
        Me.GridColumn10.FieldName = "MODEL_ENG"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 2
        Me.GridColumn10.Width = 146
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Qty"
        Me.GridColumn11.FieldName = "QTY"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 3
        Me.GridColumn11.Width = 146
        '
        'GridColumn14
        '
        Me.GridColumn14.Caption = "Buy Date"
        Me.GridColumn14.FieldName = "BUY_DATE"
        Me.GridColumn14.Name = "GridColumn14"
        Me.GridColumn14.Visible = True
        Me.GridColumn14.VisibleIndex = 4
        Me.GridColumn14.Width = 154
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Buy Price (Baht)"
        Me.GridColumn12.FieldName = "BUY_PRICE"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 5
        Me.GridColumn12.Width = 146
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Appearance.Options.UseTextOptions = True
        Me.LabelControl13.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LabelControl13.Location = New System.Drawing.Point(10, 7)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(201, 16)
        Me.LabelControl13.TabIndex = 6
        Me.LabelControl13.Text = "เลขที่กรอกรับ จากหน้าจอ PSP02 :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "assetTable"
        Me.GridControl1.DataSource = Me.assetDS
        '
        'GridControl1.EmbeddedNavigator
        '
        Me.GridControl1.EmbeddedNavigator.Buttons.CancelEdit.Enabled = False
        Me.GridControl1.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Edit.Enabled = False
        Me.GridControl1.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Buttons.EndEdit.Enabled = False
        Me.GridControl1.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(1, 1)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResStatus, Me.ResType, Me.ResGroup, Me.ResLocation, Me.ResDepreType, Me.ResScrapFlag, Me.ResDIV, Me.ResDeciN3, Me.ResDate, Me.ResDeciN2, Me.ResINT})
        Me.GridControl1.Size = New System.Drawing.Size(787, 231)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.UseEmbeddedNavigator = True
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colASSET_CODE, Me.colASSET_TYPE, Me.colASSET_GROUP, Me.colASSET_LOCATION, Me.colMODEL_THA, Me.colMODEL_ENG, Me.colQTY, Me.colBUY_DATE, Me.colBUY_PRICE, Me.colCAL_PRICE, Me.colSCRAP_VALUE, Me.colLIFE, Me.colEXPIRE_DATE, Me.colREFERENCE, Me.colREMARK, Me.colSTATUS, Me.colDEPRE_TYPE, Me.colDEPRE_RATE, Me.colDEPRE_TOTAL, Me.colDEPRE_DATE, Me.colSCRAP_FLAG, Me.colDIV_FLAG})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'colASSET_CODE
        '
        Me.colASSET_CODE.Caption = "Asset Code"
        Me.colASSET_CODE.FieldName = "ASSET_CODE"
        Me.colASSET_CODE.Name = "colASSET_CODE"
        Me.colASSET_CODE.OptionsColumn.AllowEdit = False
        Me.colASSET_CODE.OptionsColumn.AllowFocus = False
        Me.colASSET_CODE.Visible = True
        Me.colASSET_CODE.VisibleIndex = 0
        Me.colASSET_CODE.Width = 89
        '
        'colASSET_TYPE
        '
        Me.colASSET_TYPE.Caption = "Asset Type"
        Me.colASSET_TYPE.ColumnEdit = Me.ResType
        Me.colASSET_TYPE.FieldName = "ASSET_TYPE"
        Me.colASSET_TYPE.Name = "colASSET_TYPE"
        Me.colASSET_TYPE.Visible = True
        Me.colASSET_TYPE.VisibleIndex = 1
        Me.colASSET_TYPE.Width = 82
        '
        'ResType
        '
        Me.ResType.AutoHeight = False
        Me.ResType.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ResType.Name = "ResType"
        Me.ResType.NullText = ""
        '
        'colASSET_GROUP
        '
        Me.colASSET_GROUP.Caption = "Asset Group"
        Me.colASSET_GROUP.ColumnEdit = Me.ResGroup
        Me.colASSET_GROUP.FieldName = "ASSET_GROUP"
        Me.colASSET_GROUP.Name = "colASSET_GROUP"
        Me.colASSET_GROUP.Visible = True
        Me.colASSET_GROUP.VisibleIndex = 2
        Me.colASSET_GROUP.Width = 83
        '
        'ResGroup
        '
        Me.ResGroup.AutoHeight = False
        Me.ResGroup.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ResGroup.Name = "ResGroup"
        Me.ResGroup.NullText = ""
        '
        'colASSET_LOCATION
        '
        Me.colASSET_LOCATION.Caption = "Location"
        Me.colASSET_LOCATION.ColumnEdit = Me.ResLocation
        Me.colASSET_LOCATION.FieldName = "ASSET_LOCATION"
        Me.colASSET_LOCATION.Name = "colASSET_LOCATION"
        Me.colASSET_LOCATION.Visible = True
        Me.colASSET_LOCATION.VisibleIndex = 3
        Me.colASSET_LOCATION.Width = 76
        '
        'ResLocation
        '
        Me.ResLocation.AutoHeight = False
        Me.ResLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ResLocation.Name = "ResLocation"
        Me.ResLocation.NullText = ""
        '
        'colMODEL_THA
        '
        Me.colMODEL_THA.Caption = "Model (Thai)"
        Me.colMODEL_THA.FieldName = "MODEL_THA"
        Me.colMODEL_THA.Name = "colMODEL_THA"
        Me.colMODEL_THA.Visible = True
        Me.colMODEL_THA.VisibleIndex = 4
        Me.colMODEL_THA.Width = 116
        '
        'colMODEL_ENG
        '
        Me.colMODEL_ENG.Caption = "Model (English)"
        Me.colMODEL_ENG.FieldName = "MODEL_ENG"
        Me.colMODEL_ENG.Name = "colMODEL_ENG"
        Me.colMODEL_ENG.Visible = True
        Me.colMODEL_ENG.VisibleIndex = 5
        Me.colMODEL_ENG.Width = 123
        '
        'colQTY
        '
        Me.colQTY.Caption = "Qty"
        Me.colQTY.ColumnEdit = Me.ResINT
        Me.colQTY.FieldName = "QTY"
        Me.colQTY.Name = "colQTY"
        Me.colQTY.Visible = True
        Me.colQTY.VisibleIndex = 6
        Me.colQTY.Width = 59
        '
        'ResINT
        '
        Me.ResINT.AutoHeight = False
        Me.ResINT.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.ResINT.MaxValue = New Decimal(New Integer() {99, 0, 0, 0})
        Me.ResINT.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ResINT.Name = "ResINT"
        Me.ResINT.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colBUY_DATE
        '
        Me.colBUY_DATE.Caption = "Buy Date"
        Me.colBUY_DATE.ColumnEdit = Me.ResDate
        Me.colBUY_DATE.FieldName = "BUY_DATE"
        Me.colBUY_DATE.Name = "colBUY_DATE"
        Me.colBUY_DATE.Visible = True
        Me.colBUY_DATE.VisibleIndex = 7
        '
        'ResDate
        '
        Me.ResDate.AutoHeight = False
        Me.ResDate.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.ResDate.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.ResDate.Mask.ShowPlaceHolders = False
        Me.ResDate.Name = "ResDate"
        '
        'colBUY_PRICE
        '
        Me.colBUY_PRICE.Caption = "Buy Price"
        Me.colBUY_PRICE.ColumnEdit = Me.ResDeciN3
        Me.colBUY_PRICE.FieldName = "BUY_PRICE"
        Me.colBUY_PRICE.Name = "colBUY_PRICE"
        Me.colBUY_PRICE.Visible = True
        Me.colBUY_PRICE.VisibleIndex = 8
        '
        'ResDeciN3
        '
        Me.ResDeciN3.AutoHeight = False
        Me.ResDeciN3.Mask.EditMask = "N3"
        Me.ResDeciN3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ResDeciN3.Name = "ResDeciN3"
        '
        'colCAL_PRICE
        '
        Me.colCAL_PRICE.Caption = "Cal Price"
        Me.colCAL_PRICE.ColumnEdit = Me.ResDeciN3
        Me.colCAL_PRICE.FieldName = "CAL_PRICE"
        Me.colCAL_PRICE.Name = "colCAL_PRICE"
        Me.colCAL_PRICE.Visible = True
        Me.colCAL_PRICE.VisibleIndex = 9
        '
        'colSCRAP_VALUE
        '
        Me.colSCRAP_VALUE.Caption = "Scrap Value"
        Me.colSCRAP_VALUE.ColumnEdit = Me.ResDeciN3
        Me.colSCRAP_VALUE.FieldName = "SCRAP_VALUE"
        Me.colSCRAP_VALUE.Name = "colSCRAP_VALUE"
        Me.colSCRAP_VALUE.Visible = True
        Me.colSCRAP_VALUE.VisibleIndex = 10
        Me.colSCRAP_VALUE.Width = 85
        '
        'colLIFE
        '
        Me.colLIFE.Caption = "Life"
        Me.colLIFE.ColumnEdit = Me.ResINT
        Me.colLIFE.FieldName = "LIFE"
        Me.colLIFE.Name = "colLIFE"
        Me.colLIFE.Visible = True
        Me.colLIFE.VisibleIndex = 11
        Me.colLIFE.Width = 65
        '
        'colEXPIRE_DATE
        '
        Me.colEXPIRE_DATE.Caption = "Expire Date"
        Me.colEXPIRE_DATE.ColumnEdit = Me.ResDate
        Me.colEXPIRE_DATE.FieldName = "EXPIRE_DATE"
        Me.colEXPIRE_DATE.Name = "colEXPIRE_DATE"
        Me.colEXPIRE_DATE.OptionsColumn.AllowEdit = False
        Me.colEXPIRE_DATE.OptionsColumn.AllowFocus = False
        Me.colEXPIRE_DATE.Visible = True
        Me.colEXPIRE_DATE.VisibleIndex = 12
        '
        'colREFERENCE
        '
        Me.colREFERENCE.Caption = "Refreence"
        Me.colREFERENCE.FieldName = "REFERENCE"
        Me.colREFERENCE.Name = "colREFERENCE"
        Me.colREFERENCE.Visible = True
        Me.colREFERENCE.VisibleIndex = 13
        '
        'colREMARK
        '
        Me.colREMARK.Caption = "Remark"
        Me.colREMARK.FieldName = "REMARK"
        Me.colREMARK.Name = "colREMARK"
        Me.colREMARK.Visible = True
        Me.colREMARK.VisibleIndex = 14
        '
        'colSTATUS
        '
        Me.colSTATUS.Caption = "Status"
        Me.colSTATUS.ColumnEdit = Me.ResStatus
        Me.colSTATUS.FieldName = "STATUS"
        Me.colSTATUS.Name = "colSTATUS"
        Me.colSTATUS.Visible = True
        Me.colSTATUS.VisibleIndex = 15
        Me.colSTATUS.Width = 79
        '
        'ResStatus
        '
        Me.ResStatus.AutoHeight = False
        Me.ResStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ResStatus.Items.AddRange(New Object() {"Available", "Lost", "Sold", "Donated", "Expired", "Waiting", "No Depre"})
        Me.ResStatus.Name = "ResStatus"
        Me.ResStatus.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'colDEPRE_TYPE
        '
        Me.colDEPRE_TYPE.Caption = "Depre Type"
        Me.colDEPRE_TYPE.ColumnEdit = Me.ResDepreType
        Me.colDEPRE_TYPE.FieldName = "DEPRE_TYPE"
        Me.colDEPRE_TYPE.Name = "colDEPRE_TYPE"
        Me.colDEPRE_TYPE.Visible = True
        Me.colDEPRE_TYPE.VisibleIndex = 16
        Me.colDEPRE_TYPE.Width = 204
        '
        'ResDepreType
        '
        Me.ResDepreType.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("SL", "Straight Line"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DB", "Declineing Balance"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SYD", "Sum of year digit")})
        Me.ResDepreType.Name = "ResDepreType"
        '
        'colDEPRE_RATE
        '
        Me.colDEPRE_RATE.Caption = "Depre Rate"
        Me.colDEPRE_RATE.ColumnEdit = Me.ResDeciN2
        Me.colDEPRE_RATE.FieldName = "DEPRE_RATE"
        Me.colDEPRE_RATE.Name = "colDEPRE_RATE"
        Me.colDEPRE_RATE.OptionsColumn.AllowEdit = False
        Me.colDEPRE_RATE.OptionsColumn.AllowFocus = False
        Me.colDEPRE_RATE.Visible = True
        Me.colDEPRE_RATE.VisibleIndex = 17
        '
        'ResDeciN2
        '
        Me.ResDeciN2.AutoHeight = False
        Me.ResDeciN2.Mask.EditMask = "N2"
        Me.ResDeciN2.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.ResDeciN2.Name = "ResDeciN2"
        '
        'colDEPRE_TOTAL
        '
        Me.colDEPRE_TOTAL.Caption = "Acc. depre. value"
        Me.colDEPRE_TOTAL.ColumnEdit = Me.ResDeciN3
        Me.colDEPRE_TOTAL.FieldName = "DEPRE_TOTAL"
        Me.colDEPRE_TOTAL.Name = "colDEPRE_TOTAL"
        Me.colDEPRE_TOTAL.Width = 110
        '
        'colDEPRE_DATE
        '
        Me.colDEPRE_DATE.Caption = "Depre. Date"
        Me.colDEPRE_DATE.ColumnEdit = Me.ResDate
        Me.colDEPRE_DATE.FieldName = "DEPRE_DATE"
        Me.colDEPRE_DATE.Name = "colDEPRE_DATE"
        Me.colDEPRE_DATE.Width = 82
        '
        'colSCRAP_FLAG
        '
        Me.colSCRAP_FLAG.Caption = "Scrap Flag"
        Me.colSCRAP_FLAG.ColumnEdit = Me.ResScrapFlag
        Me.colSCRAP_FLAG.FieldName = "SCRAP_FLAG"
        Me.colSCRAP_FLAG.Name = "colSCRAP_FLAG"
        Me.colSCRAP_FLAG.Visible = True
        Me.colSCRAP_FLAG.VisibleIndex = 18
        Me.colSCRAP_FLAG.Width = 156
        '
        'ResScrapFlag
        '
        Me.ResScrapFlag.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("IN", "Include"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EX", "Exclude")})
        Me.ResScrapFlag.Name = "ResScrapFlag"
        '
        'colDIV_FLAG
        '
        Me.colDIV_FLAG.Caption = "Clac Flag"
        Me.colDIV_FLAG.ColumnEdit = Me.ResDIV
        Me.colDIV_FLAG.FieldName = "DIV_FLAG"
        Me.colDIV_FLAG.Name = "colDIV_FLAG"
        Me.colDIV_FLAG.Visible = True
        Me.colDIV_FLAG.VisibleIndex = 19
        Me.colDIV_FLAG.Width = 160
        '
        'ResDIV
        '
        Me.ResDIV.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("D", "By Day"), New DevExpress.XtraEditors.Controls.RadioGroupItem("M", "By Month")})
        Me.ResDIV.Name = "ResDIV"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = Global.ASSET_MANAGER.My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(625, 481)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(87, 42)
        Me.btnSave.TabIndex = 1
        Me.btnSave.Text = "SAVE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = Global.ASSET_MANAGER.My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(718, 481)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(80, 42)
        Me.btnClear.TabIndex = 2
        Me.btnClear.Text = "CLEAR"
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "PS_NO"
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = "PS_ITEM"
        '
        'AM06
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 588)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "AM06"
        Me.Text = "AM06"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DT_PURCHASE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResINT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResDeciN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResDepreType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResDeciN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResScrapFlag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResDIV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colASSET_CODE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colASSET_TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colASSET_GROUP As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colASSET_LOCATION As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMODEL_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMODEL_ENG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQTY As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBUY_PRICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCAL_PRICE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBUY_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLIFE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEXPIRE_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREFERENCE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colREMARK As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents DT_PURCHASE As System.Data.DataTable
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colITEM As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colSCRAP_VALUE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPRE_TYPE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPRE_RATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSCRAP_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDIV_FLAG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPRE_DATE As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPRE_TOTAL As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSTATUS As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ResStatus As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents ResType As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ResGroup As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ResLocation As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ResDepreType As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ResScrapFlag As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ResDIV As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents ResDeciN3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ResDate As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ResDeciN2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ResINT As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents TbxPS_NO As ASSET_MANAGER.textboxSearchPFRF
    Friend WithEvents DataColumn53 As System.Data.DataColumn
    Friend WithEvents DataColumn54 As System.Data.DataColumn
End Class
