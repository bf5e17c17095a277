<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MD05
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
        Me.btnChangePass = New DevExpress.XtraEditors.SimpleButton
        Me.tbxEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lkupLevel = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lkupUser = New DevExpress.XtraEditors.LookUpEdit
        Me.tbxPassConfirm = New DevExpress.XtraEditors.TextEdit
        Me.lblConfirm = New DevExpress.XtraEditors.LabelControl
        Me.lblPassword = New DevExpress.XtraEditors.LabelControl
        Me.tbxPassword = New DevExpress.XtraEditors.TextEdit
        Me.tbxUserID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.sysUserDS = New System.Data.DataSet
        Me.sysUserTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.DataColumn7 = New System.Data.DataColumn
        Me.DataColumn8 = New System.Data.DataColumn
        Me.DataColumn9 = New System.Data.DataColumn
        Me.levelTable = New System.Data.DataTable
        Me.DataColumn10 = New System.Data.DataColumn
        Me.DataColumn11 = New System.Data.DataColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colUSER_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEMAIL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLAST_LOGIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colLEVEL = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFULLNAME = New DevExpress.XtraGrid.Columns.GridColumn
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
        CType(Me.tbxEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxPassConfirm.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sysUserDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sysUserTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.levelTable, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Panel1.TabIndex = 5
        '
        'LabelControl34
        '
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Arial", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl34.Appearance.ForeColor = System.Drawing.Color.MediumBlue
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Appearance.Options.UseForeColor = True
        Me.LabelControl34.Location = New System.Drawing.Point(15, 17)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(346, 24)
        Me.LabelControl34.TabIndex = 0
        Me.LabelControl34.Text = "MD05 : System User Management"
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
        Me.PanelControl1.Size = New System.Drawing.Size(692, 420)
        Me.PanelControl1.TabIndex = 6
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Appearance.Options.UseFont = True
        Me.btnSave.Image = My.Resources.Resources.Floppy_Drive_3
        Me.btnSave.Location = New System.Drawing.Point(423, 373)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 42)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "SAVE"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Appearance.Options.UseFont = True
        Me.btnDelete.Image = My.Resources.Resources.button_cancel
        Me.btnDelete.Location = New System.Drawing.Point(514, 373)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(81, 42)
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "DELETE"
        '
        'btnClear
        '
        Me.btnClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClear.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Appearance.Options.UseFont = True
        Me.btnClear.Image = My.Resources.Resources.report_clear
        Me.btnClear.Location = New System.Drawing.Point(601, 373)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(86, 42)
        Me.btnClear.TabIndex = 13
        Me.btnClear.Text = "CLEAR"
        '
        'PanelControl2
        '
        Me.PanelControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelControl2.Controls.Add(Me.btnChangePass)
        Me.PanelControl2.Controls.Add(Me.tbxEmail)
        Me.PanelControl2.Controls.Add(Me.LabelControl6)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.lkupLevel)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Controls.Add(Me.lkupUser)
        Me.PanelControl2.Controls.Add(Me.tbxPassConfirm)
        Me.PanelControl2.Controls.Add(Me.lblConfirm)
        Me.PanelControl2.Controls.Add(Me.lblPassword)
        Me.PanelControl2.Controls.Add(Me.tbxPassword)
        Me.PanelControl2.Controls.Add(Me.tbxUserID)
        Me.PanelControl2.Controls.Add(Me.LabelControl2)
        Me.PanelControl2.Location = New System.Drawing.Point(0, 198)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(692, 169)
        Me.PanelControl2.TabIndex = 5
        Me.PanelControl2.Text = "PanelControl2"
        '
        'btnChangePass
        '
        Me.btnChangePass.Location = New System.Drawing.Point(202, 7)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(117, 23)
        Me.btnChangePass.TabIndex = 20
        Me.btnChangePass.Text = "Change Password"
        '
        'tbxEmail
        '
        Me.tbxEmail.Location = New System.Drawing.Point(99, 138)
        Me.tbxEmail.Name = "tbxEmail"
        Me.tbxEmail.Properties.Mask.EditMask = "(([A-Za-z0-9]+_+)|([A-Za-z0-9]+\-+)|([A-Za-z0-9]+\.+)|([A-Za-z0-9]+\++))*[A-Za-z0-" & _
            "9]+@((\w+\-+)|(\w+\.))*\w{1,63}\.[a-zA-Z]{2,6}"
        Me.tbxEmail.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.tbxEmail.Size = New System.Drawing.Size(281, 20)
        Me.tbxEmail.TabIndex = 19
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(57, 141)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl6.TabIndex = 18
        Me.LabelControl6.Text = "Email :"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(28, 116)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "User Level :"
        '
        'lkupLevel
        '
        Me.lkupLevel.Location = New System.Drawing.Point(99, 112)
        Me.lkupLevel.Name = "lkupLevel"
        Me.lkupLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupLevel.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("LEVEL", "Level", 25), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DESCRIPTION", "Description", 100)})
        Me.lkupLevel.Properties.NullText = ""
        Me.lkupLevel.Size = New System.Drawing.Size(100, 20)
        Me.lkupLevel.TabIndex = 16
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 89)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(83, 13)
        Me.LabelControl4.TabIndex = 15
        Me.LabelControl4.Text = "Asset User ID :"
        '
        'lkupUser
        '
        Me.lkupUser.Location = New System.Drawing.Point(99, 86)
        Me.lkupUser.Name = "lkupUser"
        Me.lkupUser.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupUser.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("USER_ID", "ID", 50), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("FULLNAME", "Full Name", 140)})
        Me.lkupUser.Properties.NullText = ""
        Me.lkupUser.Size = New System.Drawing.Size(100, 20)
        Me.lkupUser.TabIndex = 14
        '
        'tbxPassConfirm
        '
        Me.tbxPassConfirm.Location = New System.Drawing.Point(99, 60)
        Me.tbxPassConfirm.Name = "tbxPassConfirm"
        Me.tbxPassConfirm.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPassConfirm.Size = New System.Drawing.Size(100, 20)
        Me.tbxPassConfirm.TabIndex = 13
        '
        'lblConfirm
        '
        Me.lblConfirm.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfirm.Appearance.Options.UseFont = True
        Me.lblConfirm.Location = New System.Drawing.Point(43, 63)
        Me.lblConfirm.Name = "lblConfirm"
        Me.lblConfirm.Size = New System.Drawing.Size(50, 13)
        Me.lblConfirm.TabIndex = 12
        Me.lblConfirm.Text = "Confirm :"
        '
        'lblPassword
        '
        Me.lblPassword.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Appearance.Options.UseFont = True
        Me.lblPassword.Location = New System.Drawing.Point(33, 37)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(60, 13)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Password :"
        '
        'tbxPassword
        '
        Me.tbxPassword.Location = New System.Drawing.Point(99, 34)
        Me.tbxPassword.Name = "tbxPassword"
        Me.tbxPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPassword.Size = New System.Drawing.Size(100, 20)
        Me.tbxPassword.TabIndex = 10
        '
        'tbxUserID
        '
        Me.tbxUserID.Location = New System.Drawing.Point(99, 8)
        Me.tbxUserID.Name = "tbxUserID"
        Me.tbxUserID.Size = New System.Drawing.Size(100, 20)
        Me.tbxUserID.TabIndex = 9
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(45, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl2.TabIndex = 8
        Me.LabelControl2.Text = "User ID :"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.DataMember = "sysUserTable"
        Me.GridControl1.DataSource = Me.sysUserDS
        Me.GridControl1.EmbeddedNavigator.Name = ""
        Me.GridControl1.Location = New System.Drawing.Point(0, 3)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(692, 189)
        Me.GridControl1.TabIndex = 4
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2, Me.GridView3})
        '
        'sysUserDS
        '
        Me.sysUserDS.DataSetName = "NewDataSet"
        Me.sysUserDS.Tables.AddRange(New System.Data.DataTable() {Me.sysUserTable, Me.levelTable})
        '
        'sysUserTable
        '
        Me.sysUserTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6, Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.sysUserTable.TableName = "sysUserTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "USER_ID"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "PASSWORD"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "LEVEL"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "EMAIL"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "LOGIN_FLAG"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "CANCEL_FLAG"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "LAST_LOGIN"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "ASSET_USER_ID"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "FULLNAME"
        '
        'levelTable
        '
        Me.levelTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11})
        Me.levelTable.TableName = "levelTable"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "LEVEL"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "DESCRIPTION"
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colUSER_ID, Me.colEMAIL, Me.colLAST_LOGIN, Me.colLEVEL, Me.colFULLNAME})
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
        Me.colUSER_ID.Width = 97
        '
        'colEMAIL
        '
        Me.colEMAIL.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colEMAIL.AppearanceHeader.Options.UseFont = True
        Me.colEMAIL.AppearanceHeader.Options.UseTextOptions = True
        Me.colEMAIL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEMAIL.Caption = "Email"
        Me.colEMAIL.FieldName = "EMAIL"
        Me.colEMAIL.Name = "colEMAIL"
        Me.colEMAIL.Visible = True
        Me.colEMAIL.VisibleIndex = 3
        Me.colEMAIL.Width = 140
        '
        'colLAST_LOGIN
        '
        Me.colLAST_LOGIN.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colLAST_LOGIN.AppearanceHeader.Options.UseFont = True
        Me.colLAST_LOGIN.AppearanceHeader.Options.UseTextOptions = True
        Me.colLAST_LOGIN.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLAST_LOGIN.Caption = "Last Login"
        Me.colLAST_LOGIN.FieldName = "LAST_LOGIN"
        Me.colLAST_LOGIN.Name = "colLAST_LOGIN"
        Me.colLAST_LOGIN.Visible = True
        Me.colLAST_LOGIN.VisibleIndex = 4
        Me.colLAST_LOGIN.Width = 148
        '
        'colLEVEL
        '
        Me.colLEVEL.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colLEVEL.AppearanceHeader.Options.UseFont = True
        Me.colLEVEL.AppearanceHeader.Options.UseTextOptions = True
        Me.colLEVEL.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colLEVEL.Caption = "Level"
        Me.colLEVEL.FieldName = "LEVEL"
        Me.colLEVEL.Name = "colLEVEL"
        Me.colLEVEL.Visible = True
        Me.colLEVEL.VisibleIndex = 2
        Me.colLEVEL.Width = 80
        '
        'colFULLNAME
        '
        Me.colFULLNAME.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.colFULLNAME.AppearanceHeader.Options.UseFont = True
        Me.colFULLNAME.AppearanceHeader.Options.UseTextOptions = True
        Me.colFULLNAME.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colFULLNAME.Caption = "Full Name"
        Me.colFULLNAME.FieldName = "FULLNAME"
        Me.colFULLNAME.Name = "colFULLNAME"
        Me.colFULLNAME.Visible = True
        Me.colFULLNAME.VisibleIndex = 1
        Me.colFULLNAME.Width = 223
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
        'MD05
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 480)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "MD05"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MD05 - System User Management"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.tbxEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxPassConfirm.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sysUserDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sysUserTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.levelTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
