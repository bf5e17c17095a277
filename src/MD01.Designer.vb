<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MD01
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnClear = New DevExpress.XtraEditors.SimpleButton
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxTypeNameENG = New DevExpress.XtraEditors.TextEdit
        Me.tbxTypeNameTHA = New DevExpress.XtraEditors.TextEdit
        Me.tbxTypeID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.typeDS = New System.Data.DataSet
        Me.typeTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colTYPE_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTYPE_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTYPE_NAME_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.tbxTypeNameENG.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxTypeNameTHA.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxTypeID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(592, 60)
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
        Me.LabelControl34.Size = New System.Drawing.Size(332, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "MD01 : Asset Type management"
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
        Me.PanelControl1.TabIndex = 2
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = Global.ASSET_MANAGER.My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(324, 359)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 42)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = Global.ASSET_MANAGER.My.Resources.Resources.button_cancel
        Me.btnDelete.Location = New System.Drawing.Point(414, 359)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(82, 42)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "DELETE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = Global.ASSET_MANAGER.My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(502, 359)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(85, 42)
        Me.btnClear.TabIndex = 4
        Me.btnClear.Text = "CLEAR"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.tbxTypeNameENG)
        Me.PanelControl2.Controls.Add(Me.tbxTypeNameTHA)
        Me.PanelControl2.Controls.Add(Me.tbxTypeID)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Location = New System.Drawing.Point(0, 271)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(592, 84)
        Me.PanelControl2.TabIndex = 1
        Me.PanelControl2.Text = "PanelControl2"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(68, 9)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Type ID :"
        '
        'tbxTypeNameENG
        '
        Me.tbxTypeNameENG.Location = New System.Drawing.Point(123, 58)
        Me.tbxTypeNameENG.Name = "tbxTypeNameENG"
        Me.tbxTypeNameENG.Size = New System.Drawing.Size(380, 20)
        Me.tbxTypeNameENG.TabIndex = 6
        '
        'tbxTypeNameTHA
        '
        Me.tbxTypeNameTHA.Location = New System.Drawing.Point(123, 32)
        Me.tbxTypeNameTHA.Name = "tbxTypeNameTHA"
        Me.tbxTypeNameTHA.Size = New System.Drawing.Size(380, 20)
        Me.tbxTypeNameTHA.TabIndex = 5
        '
        'tbxTypeID
        '
        Me.tbxTypeID.Location = New System.Drawing.Point(123, 6)
        Me.tbxTypeID.Name = "tbxTypeID"
        Me.tbxTypeID.Size = New System.Drawing.Size(100, 20)
        Me.tbxTypeID.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(15, 61)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Type Name (ENG) :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(13, 35)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Type Name (THA) :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "typeTable"
        Me.GridControl1.DataSource = Me.typeDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(592, 268)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'typeDS
        '
        Me.typeDS.DataSetName = "NewDataSet"
        Me.typeDS.Tables.AddRange(New System.Data.DataTable() {Me.typeTable})
        '
        'typeTable
        '
        Me.typeTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.typeTable.TableName = "typeTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "TYPE_ID"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "TYPE_NAME_THA"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "TYPE_NAME_ENG"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTYPE_ID, Me.colTYPE_NAME_THA, Me.colTYPE_NAME_ENG})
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
        'colTYPE_ID
        '
        Me.colTYPE_ID.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colTYPE_ID.AppearanceHeader.Options.UseFont = True
        Me.colTYPE_ID.AppearanceHeader.Options.UseTextOptions = True
        Me.colTYPE_ID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTYPE_ID.Caption = "Type ID"
        Me.colTYPE_ID.FieldName = "TYPE_ID"
        Me.colTYPE_ID.Name = "colTYPE_ID"
        Me.colTYPE_ID.Visible = True
        Me.colTYPE_ID.VisibleIndex = 0
        Me.colTYPE_ID.Width = 106
        '
        'colTYPE_NAME_THA
        '
        Me.colTYPE_NAME_THA.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colTYPE_NAME_THA.AppearanceHeader.Options.UseFont = True
        Me.colTYPE_NAME_THA.AppearanceHeader.Options.UseTextOptions = True
        Me.colTYPE_NAME_THA.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTYPE_NAME_THA.Caption = "Type Name (THA)"
        Me.colTYPE_NAME_THA.FieldName = "TYPE_NAME_THA"
        Me.colTYPE_NAME_THA.Name = "colTYPE_NAME_THA"
        Me.colTYPE_NAME_THA.Visible = True
        Me.colTYPE_NAME_THA.VisibleIndex = 1
        Me.colTYPE_NAME_THA.Width = 224
        '
        'colTYPE_NAME_ENG
        '
        Me.colTYPE_NAME_ENG.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.colTYPE_NAME_ENG.AppearanceHeader.Options.UseFont = True
        Me.colTYPE_NAME_ENG.AppearanceHeader.Options.UseTextOptions = True
        Me.colTYPE_NAME_ENG.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTYPE_NAME_ENG.Caption = "Type Name (ENG)"
        Me.colTYPE_NAME_ENG.FieldName = "TYPE_NAME_ENG"
        Me.colTYPE_NAME_ENG.Name = "colTYPE_NAME_ENG"
        Me.colTYPE_NAME_ENG.Visible = True
        Me.colTYPE_NAME_ENG.VisibleIndex = 2
        Me.colTYPE_NAME_ENG.Width = 225
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        '
        'MD01
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 466)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MD01"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MD01 - Asset Type Management"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxTypeNameENG.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxTypeNameTHA.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxTypeID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.typeTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents typeDS As System.Data.DataSet
    Friend WithEvents typeTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents colTYPE_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTYPE_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTYPE_NAME_ENG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxTypeNameENG As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxTypeNameTHA As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxTypeID As DevExpress.XtraEditors.TextEdit
End Class
