<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AM04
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.BtnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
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
        Me.DataTable1 = New System.Data.DataTable
        Me.DataColumn47 = New System.Data.DataColumn
        Me.DataColumn48 = New System.Data.DataColumn
        Me.DataColumn49 = New System.Data.DataColumn
        Me.DataColumn50 = New System.Data.DataColumn
        Me.DataColumn51 = New System.Data.DataColumn
        Me.DataColumn52 = New System.Data.DataColumn
        Me.DataColumn53 = New System.Data.DataColumn
        Me.DataColumn54 = New System.Data.DataColumn
        Me.BandedGridView1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
        Me.GridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colAC_CODE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colASSET_CODE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colPCS = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand
        Me.colTYPE_NAME_ENG = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colMODEL_THA = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colBUY_DATE = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colASSET_LOCATION = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.colLOCATION_NAME_ENG = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.ResCheck = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.RdoStickerSize = New DevExpress.XtraEditors.RadioGroup
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.cmbOption = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.btnView = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.lkupLocation = New DevExpress.XtraEditors.LookUpEdit
        Me.lkupGroup = New DevExpress.XtraEditors.LookUpEdit
        Me.lkupType = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.tbxBuyDateTo = New DevExpress.XtraEditors.TextEdit
        Me.lblDash2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxBuyDateFrom = New DevExpress.XtraEditors.TextEdit
        Me.lblBuyDate = New DevExpress.XtraEditors.LabelControl
        Me.lblDash = New DevExpress.XtraEditors.LabelControl
        Me.tbxAssetCodeTo = New DevExpress.XtraEditors.TextEdit
        Me.tbxAssetCodeFrom = New DevExpress.XtraEditors.TextEdit
        Me.lblAssetCode = New DevExpress.XtraEditors.LabelControl
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RdoStickerSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.cmbOption.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxBuyDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetCodeTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxAssetCodeFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(794, 60)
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
        Me.LabelControl34.Size = New System.Drawing.Size(290, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "AM04 : Asset Label Program"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BtnPrint)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.RdoStickerSize)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(794, 479)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'BtnPrint
        '
        Me.BtnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPrint.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnPrint.Appearance.Options.UseFont = True
        Me.BtnPrint.Location = New System.Drawing.Point(663, 434)
        Me.BtnPrint.LookAndFeel.SkinName = "iMaginary"
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(126, 40)
        Me.BtnPrint.TabIndex = 116
        Me.BtnPrint.Text = "PRINT"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "Table1"
        Me.GridControl1.DataSource = Me.assetDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(5, 98)
        Me.GridControl1.MainView = Me.BandedGridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ResCheck})
        Me.GridControl1.Size = New System.Drawing.Size(784, 331)
        Me.GridControl1.TabIndex = 115
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.BandedGridView1})
        '
        'assetDS
        '
        Me.assetDS.DataSetName = "NewDataSet"
        Me.assetDS.Tables.AddRange(New System.Data.DataTable() {Me.assetTable, Me.typeTable, Me.groupTable, Me.locationTable, Me.DataTable1})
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
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn47, Me.DataColumn48, Me.DataColumn49, Me.DataColumn50, Me.DataColumn51, Me.DataColumn52, Me.DataColumn53, Me.DataColumn54})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn47
        '
        Me.DataColumn47.ColumnName = "ASSET_CODE"
        '
        'DataColumn48
        '
        Me.DataColumn48.ColumnName = "BUY_DATE"
        '
        'DataColumn49
        '
        Me.DataColumn49.ColumnName = "LOCATION_NAME_ENG"
        '
        'DataColumn50
        '
        Me.DataColumn50.ColumnName = "AC_CODE"
        '
        'DataColumn51
        '
        Me.DataColumn51.ColumnName = "ASSET_LOCATION"
        '
        'DataColumn52
        '
        Me.DataColumn52.ColumnName = "MODEL_THA"
        '
        'DataColumn53
        '
        Me.DataColumn53.ColumnName = "TYPE_NAME_ENG"
        '
        'DataColumn54
        '
        Me.DataColumn54.ColumnName = "PCS"
        Me.DataColumn54.DataType = GetType(Integer)
        '
        'BandedGridView1
        '
        Me.BandedGridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.BandedGridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.BandedGridView1.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.BandedGridView1.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridView1.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand2, Me.GridBand1})
        Me.BandedGridView1.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.colAC_CODE, Me.colASSET_CODE, Me.colBUY_DATE, Me.colASSET_LOCATION, Me.colLOCATION_NAME_ENG, Me.colMODEL_THA, Me.colTYPE_NAME_ENG, Me.colPCS})
        Me.BandedGridView1.CustomizationFormBounds = New System.Drawing.Rectangle(1015, 344, 217, 222)
        Me.BandedGridView1.GridControl = Me.GridControl1
        Me.BandedGridView1.Name = "BandedGridView1"
        Me.BandedGridView1.OptionsCustomization.AllowGroup = False
        Me.BandedGridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.BandedGridView1.OptionsSelection.MultiSelect = True
        Me.BandedGridView1.OptionsView.ColumnAutoWidth = False
        Me.BandedGridView1.OptionsView.ShowGroupPanel = False
        Me.BandedGridView1.OptionsView.ShowIndicator = False
        '
        'GridBand2
        '
        Me.GridBand2.Caption = "Asset Code"
        Me.GridBand2.Columns.Add(Me.colAC_CODE)
        Me.GridBand2.Columns.Add(Me.colASSET_CODE)
        Me.GridBand2.Columns.Add(Me.colPCS)
        Me.GridBand2.Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
        Me.GridBand2.MinWidth = 20
        Me.GridBand2.Name = "GridBand2"
        Me.GridBand2.Width = 312
        '
        'colAC_CODE
        '
        Me.colAC_CODE.Caption = "A/C Code"
        Me.colAC_CODE.FieldName = "AC_CODE"
        Me.colAC_CODE.Name = "colAC_CODE"
        Me.colAC_CODE.OptionsColumn.AllowEdit = False
        Me.colAC_CODE.Visible = True
        Me.colAC_CODE.Width = 100
        '
        'colASSET_CODE
        '
        Me.colASSET_CODE.Caption = "Asset Code"
        Me.colASSET_CODE.FieldName = "ASSET_CODE"
        Me.colASSET_CODE.Name = "colASSET_CODE"
        Me.colASSET_CODE.OptionsColumn.AllowEdit = False
        Me.colASSET_CODE.Visible = True
        Me.colASSET_CODE.Width = 137
        '
        'colPCS
        '
        Me.colPCS.Caption = "PCS."
        Me.colPCS.DisplayFormat.FormatString = "n0"
        Me.colPCS.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colPCS.FieldName = "PCS"
        Me.colPCS.Name = "colPCS"
        Me.colPCS.Visible = True
        '
        'GridBand1
        '
        Me.GridBand1.Caption = "Detail"
        Me.GridBand1.Columns.Add(Me.colTYPE_NAME_ENG)
        Me.GridBand1.Columns.Add(Me.colMODEL_THA)
        Me.GridBand1.Columns.Add(Me.colBUY_DATE)
        Me.GridBand1.Columns.Add(Me.colASSET_LOCATION)
        Me.GridBand1.Columns.Add(Me.colLOCATION_NAME_ENG)
        Me.GridBand1.MinWidth = 20
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.OptionsBand.AllowMove = False
        Me.GridBand1.OptionsBand.AllowPress = False
        Me.GridBand1.Width = 541
        '
        'colTYPE_NAME_ENG
        '
        Me.colTYPE_NAME_ENG.Caption = "TYPE NAME"
        Me.colTYPE_NAME_ENG.FieldName = "TYPE_NAME_ENG"
        Me.colTYPE_NAME_ENG.Name = "colTYPE_NAME_ENG"
        Me.colTYPE_NAME_ENG.OptionsColumn.AllowEdit = False
        Me.colTYPE_NAME_ENG.Visible = True
        Me.colTYPE_NAME_ENG.Width = 101
        '
        'colMODEL_THA
        '
        Me.colMODEL_THA.Caption = "MODEL"
        Me.colMODEL_THA.FieldName = "MODEL_THA"
        Me.colMODEL_THA.Name = "colMODEL_THA"
        Me.colMODEL_THA.OptionsColumn.AllowEdit = False
        Me.colMODEL_THA.Visible = True
        Me.colMODEL_THA.Width = 101
        '
        'colBUY_DATE
        '
        Me.colBUY_DATE.Caption = "Buy Date"
        Me.colBUY_DATE.FieldName = "BUY_DATE"
        Me.colBUY_DATE.Name = "colBUY_DATE"
        Me.colBUY_DATE.OptionsColumn.AllowEdit = False
        Me.colBUY_DATE.Visible = True
        Me.colBUY_DATE.Width = 102
        '
        'colASSET_LOCATION
        '
        Me.colASSET_LOCATION.Caption = "LOCATION"
        Me.colASSET_LOCATION.FieldName = "ASSET_LOCATION"
        Me.colASSET_LOCATION.Name = "colASSET_LOCATION"
        Me.colASSET_LOCATION.OptionsColumn.AllowEdit = False
        Me.colASSET_LOCATION.Visible = True
        Me.colASSET_LOCATION.Width = 101
        '
        'colLOCATION_NAME_ENG
        '
        Me.colLOCATION_NAME_ENG.Caption = "LOCATION NAME"
        Me.colLOCATION_NAME_ENG.FieldName = "LOCATION_NAME_ENG"
        Me.colLOCATION_NAME_ENG.Name = "colLOCATION_NAME_ENG"
        Me.colLOCATION_NAME_ENG.OptionsColumn.AllowEdit = False
        Me.colLOCATION_NAME_ENG.Visible = True
        Me.colLOCATION_NAME_ENG.Width = 136
        '
        'ResCheck
        '
        Me.ResCheck.AutoHeight = False
        Me.ResCheck.Name = "ResCheck"
        Me.ResCheck.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        Me.ResCheck.ValueChecked = "*"
        Me.ResCheck.ValueUnchecked = Nothing
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(357, 444)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Sticker Size :"
        '
        'RdoStickerSize
        '
        Me.RdoStickerSize.EditValue = "0"
        Me.RdoStickerSize.Location = New System.Drawing.Point(435, 435)
        Me.RdoStickerSize.Name = "RdoStickerSize"
        Me.RdoStickerSize.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("0", "5X1 CM"), New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "5X2.5 CM"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "6X10 CM")})
        Me.RdoStickerSize.Size = New System.Drawing.Size(222, 32)
        Me.RdoStickerSize.TabIndex = 2
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.cmbOption)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.btnView)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Controls.Add(Me.lkupLocation)
        Me.PanelControl2.Controls.Add(Me.lkupGroup)
        Me.PanelControl2.Controls.Add(Me.lkupType)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.tbxBuyDateTo)
        Me.PanelControl2.Controls.Add(Me.lblDash2)
        Me.PanelControl2.Controls.Add(Me.tbxBuyDateFrom)
        Me.PanelControl2.Controls.Add(Me.lblBuyDate)
        Me.PanelControl2.Controls.Add(Me.lblDash)
        Me.PanelControl2.Controls.Add(Me.tbxAssetCodeTo)
        Me.PanelControl2.Controls.Add(Me.tbxAssetCodeFrom)
        Me.PanelControl2.Controls.Add(Me.lblAssetCode)
        Me.PanelControl2.Location = New System.Drawing.Point(5, 6)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(784, 90)
        Me.PanelControl2.TabIndex = 0
        Me.PanelControl2.Text = "PanelControl2"
        '
        'cmbOption
        '
        Me.cmbOption.EnterMoveNextControl = True
        Me.cmbOption.Location = New System.Drawing.Point(84, 8)
        Me.cmbOption.Name = "cmbOption"
        Me.cmbOption.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbOption.Properties.Items.AddRange(New Object() {"All Asset", "Ranged Asset", "Specified Asset", "Buy Date"})
        Me.cmbOption.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOption.Size = New System.Drawing.Size(162, 20)
        Me.cmbOption.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(35, 12)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Option :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(323, 67)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl6.TabIndex = 14
        Me.LabelControl6.Text = "Location :"
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnView.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.Appearance.Options.UseFont = True
        Me.btnView.Location = New System.Drawing.Point(514, 8)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(104, 43)
        Me.btnView.TabIndex = 3
        Me.btnView.Text = "View Label"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(337, 41)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Group :"
        '
        'lkupLocation
        '
        Me.lkupLocation.EnterMoveNextControl = True
        Me.lkupLocation.Location = New System.Drawing.Point(383, 63)
        Me.lkupLocation.Name = "lkupLocation"
        Me.lkupLocation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupLocation.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LOCATION_NAME_ENG", "Name", 120)})
        Me.lkupLocation.Properties.NullText = ""
        Me.lkupLocation.Size = New System.Drawing.Size(100, 20)
        Me.lkupLocation.TabIndex = 15
        '
        'lkupGroup
        '
        Me.lkupGroup.EnterMoveNextControl = True
        Me.lkupGroup.Location = New System.Drawing.Point(383, 37)
        Me.lkupGroup.Name = "lkupGroup"
        Me.lkupGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("GROUP_NAME_ENG", "Name", 120)})
        Me.lkupGroup.Properties.NullText = ""
        Me.lkupGroup.Size = New System.Drawing.Size(100, 20)
        Me.lkupGroup.TabIndex = 13
        '
        'lkupType
        '
        Me.lkupType.EnterMoveNextControl = True
        Me.lkupType.Location = New System.Drawing.Point(383, 9)
        Me.lkupType.Name = "lkupType"
        Me.lkupType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupType.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_ID", "ID", 40), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE_NAME_ENG", "Name (ENG)", 90)})
        Me.lkupType.Properties.NullText = ""
        Me.lkupType.Size = New System.Drawing.Size(100, 20)
        Me.lkupType.TabIndex = 11
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(343, 13)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "Type :"
        '
        'tbxBuyDateTo
        '
        Me.tbxBuyDateTo.EnterMoveNextControl = True
        Me.tbxBuyDateTo.Location = New System.Drawing.Point(191, 60)
        Me.tbxBuyDateTo.Name = "tbxBuyDateTo"
        Me.tbxBuyDateTo.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxBuyDateTo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBuyDateTo.Properties.MaxLength = 10
        Me.tbxBuyDateTo.Size = New System.Drawing.Size(88, 20)
        ToolTipItem1.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.tbxBuyDateTo.SuperTip = SuperToolTip1
        Me.tbxBuyDateTo.TabIndex = 9
        '
        'lblDash2
        '
        Me.lblDash2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDash2.Appearance.Options.UseFont = True
        Me.lblDash2.Location = New System.Drawing.Point(179, 63)
        Me.lblDash2.Name = "lblDash2"
        Me.lblDash2.Size = New System.Drawing.Size(5, 13)
        Me.lblDash2.TabIndex = 8
        Me.lblDash2.Text = "-"
        '
        'tbxBuyDateFrom
        '
        Me.tbxBuyDateFrom.EnterMoveNextControl = True
        Me.tbxBuyDateFrom.Location = New System.Drawing.Point(85, 60)
        Me.tbxBuyDateFrom.Name = "tbxBuyDateFrom"
        Me.tbxBuyDateFrom.Properties.Mask.EditMask = "([012]?[1-9]|[123]0|31)/(0?[1-9]|1[012])/([123][0-9])?[0-9][0-9]"
        Me.tbxBuyDateFrom.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxBuyDateFrom.Properties.MaxLength = 10
        Me.tbxBuyDateFrom.Size = New System.Drawing.Size(88, 20)
        ToolTipItem2.Text = "รูปแบบ วว/ดด/ปปปป (ปี ค.ศ.)"
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.tbxBuyDateFrom.SuperTip = SuperToolTip2
        Me.tbxBuyDateFrom.TabIndex = 7
        '
        'lblBuyDate
        '
        Me.lblBuyDate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyDate.Appearance.Options.UseFont = True
        Me.lblBuyDate.Location = New System.Drawing.Point(22, 63)
        Me.lblBuyDate.Name = "lblBuyDate"
        Me.lblBuyDate.Size = New System.Drawing.Size(57, 13)
        Me.lblBuyDate.TabIndex = 6
        Me.lblBuyDate.Text = "Buy Date :"
        '
        'lblDash
        '
        Me.lblDash.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDash.Appearance.Options.UseFont = True
        Me.lblDash.Location = New System.Drawing.Point(191, 38)
        Me.lblDash.Name = "lblDash"
        Me.lblDash.Size = New System.Drawing.Size(5, 13)
        Me.lblDash.TabIndex = 4
        Me.lblDash.Text = "-"
        '
        'tbxAssetCodeTo
        '
        Me.tbxAssetCodeTo.EnterMoveNextControl = True
        Me.tbxAssetCodeTo.Location = New System.Drawing.Point(202, 34)
        Me.tbxAssetCodeTo.Name = "tbxAssetCodeTo"
        Me.tbxAssetCodeTo.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxAssetCodeTo.Properties.Mask.EditMask = "[0-9A-Z]{5}-[0-9]{5}"
        Me.tbxAssetCodeTo.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAssetCodeTo.Size = New System.Drawing.Size(100, 20)
        Me.tbxAssetCodeTo.TabIndex = 5
        '
        'tbxAssetCodeFrom
        '
        Me.tbxAssetCodeFrom.EnterMoveNextControl = True
        Me.tbxAssetCodeFrom.Location = New System.Drawing.Point(85, 34)
        Me.tbxAssetCodeFrom.Name = "tbxAssetCodeFrom"
        Me.tbxAssetCodeFrom.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbxAssetCodeFrom.Properties.Mask.EditMask = "[0-9A-Z]{5}-[0-9]{5}"
        Me.tbxAssetCodeFrom.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxAssetCodeFrom.Size = New System.Drawing.Size(100, 20)
        Me.tbxAssetCodeFrom.TabIndex = 3
        '
        'lblAssetCode
        '
        Me.lblAssetCode.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssetCode.Appearance.Options.UseFont = True
        Me.lblAssetCode.Location = New System.Drawing.Point(10, 38)
        Me.lblAssetCode.Name = "lblAssetCode"
        Me.lblAssetCode.Size = New System.Drawing.Size(69, 13)
        Me.lblAssetCode.TabIndex = 2
        Me.lblAssetCode.Text = "Asset Code :"
        '
        'AM04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 539)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AM04"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AM04 - Asset Label Program"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.groupTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BandedGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RdoStickerSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.cmbOption.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxBuyDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetCodeTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxAssetCodeFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblAssetCode As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAssetCodeFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDash As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxAssetCodeTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblBuyDate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxBuyDateTo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDash2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxBuyDateFrom As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lkupType As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lkupGroup As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lkupLocation As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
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
    Friend WithEvents btnView As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbOption As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RdoStickerSize As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents BandedGridView1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents GridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colAC_CODE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colASSET_CODE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents colBUY_DATE As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents ResCheck As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents BtnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DataTable1 As System.Data.DataTable
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents DataColumn53 As System.Data.DataColumn
    Friend WithEvents colTYPE_NAME_ENG As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colMODEL_THA As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colASSET_LOCATION As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents colLOCATION_NAME_ENG As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents DataColumn54 As System.Data.DataColumn
    Friend WithEvents colPCS As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
End Class
