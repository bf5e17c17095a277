<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
        Me.tbxUserID = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.tbxPassword = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cmbServer = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnLoginConfig = New DevExpress.XtraEditors.SimpleButton
        Me.btnLogin = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.DataSet1 = New System.Data.DataSet
        Me.serverTable = New System.Data.DataTable
        Me.DataColumn1 = New System.Data.DataColumn
        Me.DataColumn2 = New System.Data.DataColumn
        Me.DataColumn3 = New System.Data.DataColumn
        Me.DataColumn4 = New System.Data.DataColumn
        Me.DataColumn5 = New System.Data.DataColumn
        Me.DataColumn6 = New System.Data.DataColumn
        Me.lkupServer = New DevExpress.XtraEditors.LookUpEdit
        Me.LblVersion = New System.Windows.Forms.Label
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.serverTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lkupServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbxUserID
        '
        Me.tbxUserID.EnterMoveNextControl = True
        Me.tbxUserID.Location = New System.Drawing.Point(113, 77)
        Me.tbxUserID.Name = "tbxUserID"
        Me.tbxUserID.Size = New System.Drawing.Size(161, 20)
        Me.tbxUserID.TabIndex = 0
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(43, 80)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Username :"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(47, 106)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Password :"
        '
        'tbxPassword
        '
        Me.tbxPassword.Location = New System.Drawing.Point(113, 102)
        Me.tbxPassword.Name = "tbxPassword"
        Me.tbxPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxPassword.Size = New System.Drawing.Size(161, 20)
        Me.tbxPassword.TabIndex = 2
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(63, 129)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl3.TabIndex = 4
        Me.LabelControl3.Text = "Server :"
        '
        'cmbServer
        '
        Me.cmbServer.EditValue = "SQL Server"
        Me.cmbServer.Location = New System.Drawing.Point(12, 196)
        Me.cmbServer.Name = "cmbServer"
        Me.cmbServer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbServer.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbServer.Size = New System.Drawing.Size(81, 20)
        Me.cmbServer.TabIndex = 5
        Me.cmbServer.Visible = False
        '
        'btnLoginConfig
        '
        Me.btnLoginConfig.Location = New System.Drawing.Point(12, 165)
        Me.btnLoginConfig.Name = "btnLoginConfig"
        Me.btnLoginConfig.Size = New System.Drawing.Size(53, 23)
        Me.btnLoginConfig.TabIndex = 6
        Me.btnLoginConfig.Text = "Setting"
        Me.btnLoginConfig.Visible = False
        '
        'btnLogin
        '
        Me.btnLogin.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Appearance.Options.UseFont = True
        Me.btnLogin.Location = New System.Drawing.Point(113, 153)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 35)
        Me.btnLogin.TabIndex = 7
        Me.btnLogin.Text = "Login"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Location = New System.Drawing.Point(194, 153)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 35)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(99, 203)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(208, 13)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Example Works Inc. © Copyrights 2008."
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.Security2
        Me.PictureEdit1.Location = New System.Drawing.Point(4, 9)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Size = New System.Drawing.Size(52, 47)
        Me.PictureEdit1.TabIndex = 10
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        Me.DataSet1.Tables.AddRange(New System.Data.DataTable() {Me.serverTable})
        '
        'serverTable
        '
        Me.serverTable.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.serverTable.TableName = "serverTable"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "DESCRIPTION"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "IPFORMAT"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "DATASOURCE"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "DATABASE"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "SQLUSER"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "TYPE"
        '
        'lkupServer
        '
        Me.lkupServer.Location = New System.Drawing.Point(113, 126)
        Me.lkupServer.Name = "lkupServer"
        Me.lkupServer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lkupServer.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("TYPE", "Type", 50), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("DESCRIPTION", "Description", 120)})
        Me.lkupServer.Properties.NullText = ""
        Me.lkupServer.Size = New System.Drawing.Size(161, 20)
        Me.lkupServer.TabIndex = 11
        '
        'LblVersion
        '
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.ForeColor = System.Drawing.Color.White
        Me.LblVersion.Location = New System.Drawing.Point(179, 50)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(128, 15)
        Me.LblVersion.TabIndex = 22
        Me.LblVersion.Text = "version"
        Me.LblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'login
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.login_bg
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(324, 228)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.lkupServer)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.btnLoginConfig)
        Me.Controls.Add(Me.cmbServer)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.tbxPassword)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.tbxUserID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Login"
        CType(Me.tbxUserID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.serverTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lkupServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxUserID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbServer As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnLoginConfig As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLogin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents serverTable As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents lkupServer As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LblVersion As System.Windows.Forms.Label
End Class
