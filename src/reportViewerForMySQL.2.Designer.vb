<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class reportViewerForMySQL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.parameterDS = New System.Data.DataSet
        Me.paramTable = New System.Data.DataTable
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
        Me.defaultTable = New System.Data.DataTable
        Me.DataColumn11 = New System.Data.DataColumn
        Me.DataColumn12 = New System.Data.DataColumn
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblHeader = New DevExpress.XtraEditors.LabelControl
        Me.btnView = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colPARAM_NAME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDEFAULT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPARAM_DESC = New DevExpress.XtraGrid.Columns.GridColumn
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        CType(Me.parameterDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.paramTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.defaultTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'parameterDS
        '
        Me.parameterDS.DataSetName = "NewDataSet"
        Me.parameterDS.Tables.AddRange(New System.Data.DataTable() {Me.paramTable, Me.defaultTable})
        '
        'paramTable
        '
        Me.paramTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9, Me.DataColumn10})
        Me.paramTable.TableName = "paramTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "REPORT_ID"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "PARAM_ID"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "PARAM_NAME"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "PARAM_DESC"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "PARAM_NO"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "REQUIRE_VALID"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "CAL_PATTERN"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "DEFAULT"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "RANGE_VALID_FROM"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "RANGE_VALID_TO"
        '
        'defaultTable
        '
        Me.defaultTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn11, Me.DataColumn12})
        Me.defaultTable.TableName = "defaultTable"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "PARAM_NO"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "DEFAULT"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.CrystalReportViewer1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(786, 670)
        Me.SplitContainerControl1.SplitterPosition = 158
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.lblHeader)
        Me.PanelControl1.Controls.Add(Me.btnView)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(782, 154)
        Me.PanelControl1.TabIndex = 1
        Me.PanelControl1.Text = "PanelControl1"
        '
        'lblHeader
        '
        Me.lblHeader.Appearance.Font = New System.Drawing.Font("Arial Narrow", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Appearance.Options.UseFont = True
        Me.lblHeader.Location = New System.Drawing.Point(10, 6)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(123, 25)
        Me.lblHeader.TabIndex = 3
        Me.lblHeader.Text = "Report Header"
        '
        'btnView
        '
        Me.btnView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnView.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnView.Appearance.Options.UseFont = True
        Me.btnView.Image = My.Resources.Resources.report
        Me.btnView.Location = New System.Drawing.Point(692, 60)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(85, 44)
        Me.btnView.TabIndex = 2
        Me.btnView.Text = "View"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(692, 105)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(85, 44)
        Me.btnClear.TabIndex = 1
        Me.btnClear.Text = "Clear"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "paramTable"
        Me.GridControl1.DataSource = Me.parameterDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 36)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(685, 113)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPARAM_NAME, Me.colDEFAULT, Me.colPARAM_DESC})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowDetailButtons = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        Me.GridView1.OptionsView.ShowPreviewLines = False
        '
        'colPARAM_NAME
        '
        Me.colPARAM_NAME.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colPARAM_NAME.AppearanceHeader.Options.UseFont = True
        Me.colPARAM_NAME.AppearanceHeader.Options.UseTextOptions = True
        Me.colPARAM_NAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPARAM_NAME.Caption = "Name"
        Me.colPARAM_NAME.FieldName = "PARAM_NAME"
        Me.colPARAM_NAME.Name = "colPARAM_NAME"
        Me.colPARAM_NAME.OptionsColumn.AllowEdit = False
        Me.colPARAM_NAME.OptionsColumn.AllowFocus = False
        Me.colPARAM_NAME.Visible = True
        Me.colPARAM_NAME.VisibleIndex = 0
        Me.colPARAM_NAME.Width = 102
        '
        'colDEFAULT
        '
        Me.colDEFAULT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colDEFAULT.AppearanceHeader.Options.UseFont = True
        Me.colDEFAULT.AppearanceHeader.Options.UseTextOptions = True
        Me.colDEFAULT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDEFAULT.Caption = "Value"
        Me.colDEFAULT.FieldName = "DEFAULT"
        Me.colDEFAULT.Name = "colDEFAULT"
        Me.colDEFAULT.Visible = True
        Me.colDEFAULT.VisibleIndex = 1
        Me.colDEFAULT.Width = 91
        '
        'colPARAM_DESC
        '
        Me.colPARAM_DESC.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colPARAM_DESC.AppearanceHeader.Options.UseFont = True
        Me.colPARAM_DESC.AppearanceHeader.Options.UseTextOptions = True
        Me.colPARAM_DESC.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPARAM_DESC.Caption = "Description"
        Me.colPARAM_DESC.FieldName = "PARAM_DESC"
        Me.colPARAM_DESC.Name = "colPARAM_DESC"
        Me.colPARAM_DESC.OptionsColumn.AllowEdit = False
        Me.colPARAM_DESC.OptionsColumn.AllowFocus = False
        Me.colPARAM_DESC.Visible = True
        Me.colPARAM_DESC.VisibleIndex = 2
        Me.colPARAM_DESC.Width = 302
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.DisplayGroupTree = False
        Me.CrystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(0, 0)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(782, 502)
        Me.CrystalReportViewer1.TabIndex = 2
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'reportViewerForMySQL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Name = "reportViewerForMySQL"
        Me.Size = New System.Drawing.Size(786, 670)
        CType(Me.parameterDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.paramTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.defaultTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
