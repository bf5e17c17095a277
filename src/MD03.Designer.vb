<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MD03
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.locationDS = New System.Data.DataSet
        Me.locationTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxLocNameENG = New DevExpress.XtraEditors.TextEdit
        Me.tbxLocNameTHA = New DevExpress.XtraEditors.TextEdit
        Me.tbxLocID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colLOCATION_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLOCATION_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLOCATION_NAME_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colGROUP_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGROUP_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGROUP_NAME_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Panel1.SuspendLayout()
        CType(Me.locationDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.tbxLocNameENG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLocNameTHA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLocID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(592, 60)
        Me.Panel1.TabIndex = 3
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(305, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "MD03 : Location Management"
        '
        'locationDS
        '
        Me.locationDS.DataSetName = "NewDataSet"
        Me.locationDS.Tables.AddRange(New System.Data.DataTable() {Me.locationTable})
        '
        'locationTable
        '
        Me.locationTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.locationTable.TableName = "locationTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.Caption = "Location ID"
        Me.DataColumn1.ColumnName = "LOCATION_ID"
        '
        'DataColumn2
        '
        Me.DataColumn2.Caption = "Location Name (THA])"
        Me.DataColumn2.ColumnName = "LOCATION_NAME_THA"
        '
        'DataColumn3
        '
        Me.DataColumn3.Caption = "Location Name (ENG)"
        Me.DataColumn3.ColumnName = "LOCATION_NAME_ENG"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnSave)
        Me.PanelControl1.Controls.Add(Me.btnDelete)
        Me.PanelControl1.Controls.Add(Me.btnClear)
        Me.PanelControl1.Controls.Add(Me.PanelControl2)
        Me.PanelControl1.Controls.Add(Me.GridControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 60)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(592, 406)
        Me.PanelControl1.TabIndex = 4
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(311, 359)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(89, 42)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = My.Resources.Resources.button_cancel
        Me.btnDelete.Location = New System.Drawing.Point(406, 359)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 42)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "DELETE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(501, 359)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(86, 42)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "CLEAR"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.tbxLocNameENG)
        Me.PanelControl2.Controls.Add(Me.tbxLocNameTHA)
        Me.PanelControl2.Controls.Add(Me.tbxLocID)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Location = New System.Drawing.Point(0, 272)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(592, 84)
        Me.PanelControl2.TabIndex = 3
        Me.PanelControl2.Text = "PanelControl2"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(70, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Location ID :"
        '
        'tbxLocNameENG
        '
        Me.tbxLocNameENG.Location = New System.Drawing.Point(145, 58)
        Me.tbxLocNameENG.Name = "tbxLocNameENG"
        Me.tbxLocNameENG.Size = New System.Drawing.Size(362, 20)
        Me.tbxLocNameENG.TabIndex = 6
        '
        'tbxLocNameTHA
        '
        Me.tbxLocNameTHA.Location = New System.Drawing.Point(145, 32)
        Me.tbxLocNameTHA.Name = "tbxLocNameTHA"
        Me.tbxLocNameTHA.Size = New System.Drawing.Size(362, 20)
        Me.tbxLocNameTHA.TabIndex = 5
        '
        'tbxLocID
        '
        Me.tbxLocID.Location = New System.Drawing.Point(145, 6)
        Me.tbxLocID.Name = "tbxLocID"
        Me.tbxLocID.Size = New System.Drawing.Size(100, 20)
        Me.tbxLocID.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(17, 61)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(123, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Location Name (ENG) :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(15, 35)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(125, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Location Name (THA) :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "locationTable"
        Me.GridControl1.DataSource = Me.locationDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 6)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(592, 260)
        Me.GridControl1.TabIndex = 2
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2, Me.GridView3})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colLOCATION_ID, Me.colLOCATION_NAME_THA, Me.colLOCATION_NAME_ENG})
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
        'colLOCATION_ID
        '
        Me.colLOCATION_ID.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colLOCATION_ID.AppearanceHeader.Options.UseFont = True
        Me.colLOCATION_ID.AppearanceHeader.Options.UseTextOptions = True
        Me.colLOCATION_ID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLOCATION_ID.Caption = "Location ID"
        Me.colLOCATION_ID.FieldName = "LOCATION_ID"
        Me.colLOCATION_ID.Name = "colLOCATION_ID"
        Me.colLOCATION_ID.Visible = True
        Me.colLOCATION_ID.VisibleIndex = 0
        Me.colLOCATION_ID.Width = 101
        '
        'colLOCATION_NAME_THA
        '
        Me.colLOCATION_NAME_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colLOCATION_NAME_THA.AppearanceHeader.Options.UseFont = True
        Me.colLOCATION_NAME_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colLOCATION_NAME_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLOCATION_NAME_THA.Caption = "Location Name (THA)"
        Me.colLOCATION_NAME_THA.FieldName = "LOCATION_NAME_THA"
        Me.colLOCATION_NAME_THA.Name = "colLOCATION_NAME_THA"
        Me.colLOCATION_NAME_THA.Visible = True
        Me.colLOCATION_NAME_THA.VisibleIndex = 1
        Me.colLOCATION_NAME_THA.Width = 237
        '
        'colLOCATION_NAME_ENG
        '
        Me.colLOCATION_NAME_ENG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colLOCATION_NAME_ENG.AppearanceHeader.Options.UseFont = True
        Me.colLOCATION_NAME_ENG.AppearanceHeader.Options.UseTextOptions = True
        Me.colLOCATION_NAME_ENG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLOCATION_NAME_ENG.Caption = "Location Name (ENG)"
        Me.colLOCATION_NAME_ENG.FieldName = "LOCATION_NAME_ENG"
        Me.colLOCATION_NAME_ENG.Name = "colLOCATION_NAME_ENG"
        Me.colLOCATION_NAME_ENG.Visible = True
        Me.colLOCATION_NAME_ENG.VisibleIndex = 2
        Me.colLOCATION_NAME_ENG.Width = 239
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colGROUP_ID, Me.colGROUP_NAME_THA, Me.colGROUP_NAME_ENG})
        Me.GridView3.GridControl = Me.GridControl1
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsCustomization.AllowColumnMoving = False
        Me.GridView3.OptionsCustomization.AllowColumnResizing = False
        Me.GridView3.OptionsView.ShowDetailButtons = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.OptionsView.ShowIndicator = False
        Me.GridView3.OptionsView.ShowPreviewLines = False
        '
        'colGROUP_ID
        '
        Me.colGROUP_ID.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colGROUP_ID.AppearanceHeader.Options.UseFont = True
        Me.colGROUP_ID.AppearanceHeader.Options.UseTextOptions = True
        Me.colGROUP_ID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGROUP_ID.Caption = "Group ID"
        Me.colGROUP_ID.FieldName = "GROUP_ID"
        Me.colGROUP_ID.Name = "colGROUP_ID"
        Me.colGROUP_ID.Visible = True
        Me.colGROUP_ID.VisibleIndex = 0
        Me.colGROUP_ID.Width = 107
        '
        'colGROUP_NAME_THA
        '
        Me.colGROUP_NAME_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colGROUP_NAME_THA.AppearanceHeader.Options.UseFont = True
        Me.colGROUP_NAME_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colGROUP_NAME_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGROUP_NAME_THA.Caption = "Group Name (THA)"
        Me.colGROUP_NAME_THA.FieldName = "GROUP_NAME_THA"
        Me.colGROUP_NAME_THA.Name = "colGROUP_NAME_THA"
        Me.colGROUP_NAME_THA.Visible = True
        Me.colGROUP_NAME_THA.VisibleIndex = 1
        Me.colGROUP_NAME_THA.Width = 220
        '
        'colGROUP_NAME_ENG
        '
        Me.colGROUP_NAME_ENG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colGROUP_NAME_ENG.AppearanceHeader.Options.UseFont = True
        Me.colGROUP_NAME_ENG.AppearanceHeader.Options.UseTextOptions = True
        Me.colGROUP_NAME_ENG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colGROUP_NAME_ENG.Caption = "Group Name (ENG)"
        Me.colGROUP_NAME_ENG.FieldName = "GROUP_NAME_ENG"
        Me.colGROUP_NAME_ENG.Name = "colGROUP_NAME_ENG"
        Me.colGROUP_NAME_ENG.Visible = True
        Me.colGROUP_NAME_ENG.VisibleIndex = 2
        Me.colGROUP_NAME_ENG.Width = 223
        '
        'MD03
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MD03"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MD03 - Location Management"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.locationDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.locationTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxLocNameENG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLocNameTHA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLocID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents locationDS As System.Data.DataSet
    Friend WithEvents locationTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxLocNameENG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxLocNameTHA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxLocID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colLOCATION_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLOCATION_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLOCATION_NAME_ENG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colGROUP_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGROUP_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGROUP_NAME_ENG As DevExpress.XtraGrid.Columns.GridColumn
End Class
