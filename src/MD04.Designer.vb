<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MD04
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
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.tbxPosition = New DevExpress.XtraEditors.TextEdit
        Me.tbxDepartment = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxLastname = New DevExpress.XtraEditors.TextEdit
        Me.tbxFirstname = New DevExpress.XtraEditors.TextEdit
        Me.tbxUserID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.assetUserDS = New System.Data.DataSet
        Me.assetUserTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colUSER_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFULLNAME = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDEPARTMENT = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPOSITION = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colGROUP_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGROUP_NAME_THA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGROUP_NAME_ENG = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Panel1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.tbxPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxLastname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxFirstname.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetUserDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.assetUserTable, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.Size = New System.Drawing.Size(692, 60)
        Me.Panel1.TabIndex = 4
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(327, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "MD04 : Asset User Management"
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
        Me.PanelControl1.Size = New System.Drawing.Size(692, 456)
        Me.PanelControl1.TabIndex = 5
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(419, 409)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(84, 42)
        Me.btnSave.TabIndex = 12
        Me.btnSave.Text = "SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = My.Resources.Resources.button_cancel
        Me.btnDelete.Location = New System.Drawing.Point(509, 409)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(85, 42)
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "DELETE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(600, 409)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(87, 42)
        Me.btnClear.TabIndex = 10
        Me.btnClear.Text = "CLEAR"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.tbxPosition)
        Me.PanelControl2.Controls.Add(Me.tbxDepartment)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Controls.Add(Me.tbxLastname)
        Me.PanelControl2.Controls.Add(Me.tbxFirstname)
        Me.PanelControl2.Controls.Add(Me.tbxUserID)
        Me.PanelControl2.Controls.Add(Me.LabelControl1)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Location = New System.Drawing.Point(0, 262)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(692, 141)
        Me.PanelControl2.TabIndex = 4
        Me.PanelControl2.Text = "PanelControl2"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(47, 115)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl4.TabIndex = 11
        Me.LabelControl4.Text = "Position :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(23, 89)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl3.TabIndex = 10
        Me.LabelControl3.Text = "Department :"
        '
        'tbxPosition
        '
        Me.tbxPosition.Location = New System.Drawing.Point(103, 112)
        Me.tbxPosition.Name = "tbxPosition"
        Me.tbxPosition.Size = New System.Drawing.Size(362, 20)
        Me.tbxPosition.TabIndex = 9
        '
        'tbxDepartment
        '
        Me.tbxDepartment.Location = New System.Drawing.Point(103, 86)
        Me.tbxDepartment.Name = "tbxDepartment"
        Me.tbxDepartment.Size = New System.Drawing.Size(362, 20)
        Me.tbxDepartment.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(15, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Asset User ID :"
        '
        'tbxLastname
        '
        Me.tbxLastname.Location = New System.Drawing.Point(103, 60)
        Me.tbxLastname.Name = "tbxLastname"
        Me.tbxLastname.Size = New System.Drawing.Size(362, 20)
        Me.tbxLastname.TabIndex = 6
        '
        'tbxFirstname
        '
        Me.tbxFirstname.Location = New System.Drawing.Point(103, 34)
        Me.tbxFirstname.Name = "tbxFirstname"
        Me.tbxFirstname.Size = New System.Drawing.Size(362, 20)
        Me.tbxFirstname.TabIndex = 5
        '
        'tbxUserID
        '
        Me.tbxUserID.Location = New System.Drawing.Point(103, 8)
        Me.tbxUserID.Name = "tbxUserID"
        Me.tbxUserID.Size = New System.Drawing.Size(100, 20)
        Me.tbxUserID.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(36, 63)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl1.TabIndex = 3
        Me.LabelControl1.Text = "Lastname :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(35, 38)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl6.TabIndex = 2
        Me.LabelControl6.Text = "Firstname :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "assetUserTable"
        Me.GridControl1.DataSource = Me.assetUserDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 3)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(692, 253)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2, Me.GridView3})
        '
        'assetUserDS
        '
        Me.assetUserDS.DataSetName = "NewDataSet"
        Me.assetUserDS.Tables.AddRange(New System.Data.DataTable() {Me.assetUserTable})
        '
        'assetUserTable
        '
        Me.assetUserTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.assetUserTable.TableName = "assetUserTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "USER_ID"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "USER_FIRSTNAME"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "USER_LASTNAME"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "DEPARTMENT"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "POSITION"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "FULLNAME"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUSER_ID, Me.colFULLNAME, Me.colDEPARTMENT, Me.colPOSITION})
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
        'colUSER_ID
        '
        Me.colUSER_ID.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colUSER_ID.AppearanceHeader.Options.UseFont = True
        Me.colUSER_ID.AppearanceHeader.Options.UseTextOptions = True
        Me.colUSER_ID.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colUSER_ID.Caption = "User ID"
        Me.colUSER_ID.FieldName = "USER_ID"
        Me.colUSER_ID.Name = "colUSER_ID"
        Me.colUSER_ID.Visible = True
        Me.colUSER_ID.VisibleIndex = 0
        Me.colUSER_ID.Width = 88
        '
        'colFULLNAME
        '
        Me.colFULLNAME.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colFULLNAME.AppearanceHeader.Options.UseFont = True
        Me.colFULLNAME.AppearanceHeader.Options.UseTextOptions = True
        Me.colFULLNAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFULLNAME.Caption = "Fullname"
        Me.colFULLNAME.FieldName = "FULLNAME"
        Me.colFULLNAME.Name = "colFULLNAME"
        Me.colFULLNAME.Visible = True
        Me.colFULLNAME.VisibleIndex = 1
        Me.colFULLNAME.Width = 269
        '
        'colDEPARTMENT
        '
        Me.colDEPARTMENT.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colDEPARTMENT.AppearanceHeader.Options.UseFont = True
        Me.colDEPARTMENT.AppearanceHeader.Options.UseTextOptions = True
        Me.colDEPARTMENT.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colDEPARTMENT.Caption = "Department"
        Me.colDEPARTMENT.FieldName = "DEPARTMENT"
        Me.colDEPARTMENT.Name = "colDEPARTMENT"
        Me.colDEPARTMENT.Visible = True
        Me.colDEPARTMENT.VisibleIndex = 2
        Me.colDEPARTMENT.Width = 162
        '
        'colPOSITION
        '
        Me.colPOSITION.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colPOSITION.AppearanceHeader.Options.UseFont = True
        Me.colPOSITION.AppearanceHeader.Options.UseTextOptions = True
        Me.colPOSITION.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPOSITION.Caption = "Position"
        Me.colPOSITION.FieldName = "POSITION"
        Me.colPOSITION.Name = "colPOSITION"
        Me.colPOSITION.Visible = True
        Me.colPOSITION.VisibleIndex = 3
        Me.colPOSITION.Width = 169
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
        'MD04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 516)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MD04"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MD04 - Asset User Management"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxPosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxLastname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxFirstname.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetUserDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.assetUserTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents assetUserDS As System.Data.DataSet
    Friend WithEvents assetUserTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colGROUP_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGROUP_NAME_THA As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGROUP_NAME_ENG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxLastname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxFirstname As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxUserID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxPosition As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxDepartment As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClear As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colUSER_ID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents colFULLNAME As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDEPARTMENT As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPOSITION As DevExpress.XtraGrid.Columns.GridColumn
End Class
