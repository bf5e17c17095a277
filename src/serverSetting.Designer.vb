<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class serverSetting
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
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.btnSQLTest = New DevExpress.XtraEditors.SimpleButton
        Me.tbxSQLDB = New DevExpress.XtraEditors.TextEdit
        Me.tbxSQLPass = New DevExpress.XtraEditors.TextEdit
        Me.tbxSQLUser = New DevExpress.XtraEditors.TextEdit
        Me.tbxSQLServer = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.btnMysqlTest = New DevExpress.XtraEditors.SimpleButton
        Me.tbxMySQLDB = New DevExpress.XtraEditors.TextEdit
        Me.tbxMySQLPass = New DevExpress.XtraEditors.TextEdit
        Me.tbxMySQLUser = New DevExpress.XtraEditors.TextEdit
        Me.tbxMySQLServer = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.tbnOK = New DevExpress.XtraEditors.SimpleButton
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.tbxSQLDB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxSQLPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxSQLUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxSQLServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.tbxMySQLDB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMySQLPass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMySQLUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbxMySQLServer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(2, 3)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(240, 184)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.btnSQLTest)
        Me.XtraTabPage2.Controls.Add(Me.tbxSQLDB)
        Me.XtraTabPage2.Controls.Add(Me.tbxSQLPass)
        Me.XtraTabPage2.Controls.Add(Me.tbxSQLUser)
        Me.XtraTabPage2.Controls.Add(Me.tbxSQLServer)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl5)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl6)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl7)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl8)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(225, 153)
        Me.XtraTabPage2.Text = " SQL Server"
        '
        'btnSQLTest
        '
        Me.btnSQLTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSQLTest.Location = New System.Drawing.Point(122, 121)
        Me.btnSQLTest.Name = "btnSQLTest"
        Me.btnSQLTest.Size = New System.Drawing.Size(100, 29)
        Me.btnSQLTest.TabIndex = 17
        Me.btnSQLTest.Text = "Test Connection"
        '
        'tbxSQLDB
        '
        Me.tbxSQLDB.Location = New System.Drawing.Point(84, 91)
        Me.tbxSQLDB.Name = "tbxSQLDB"
        Me.tbxSQLDB.Size = New System.Drawing.Size(137, 20)
        Me.tbxSQLDB.TabIndex = 16
        '
        'tbxSQLPass
        '
        Me.tbxSQLPass.Location = New System.Drawing.Point(84, 65)
        Me.tbxSQLPass.Name = "tbxSQLPass"
        Me.tbxSQLPass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxSQLPass.Size = New System.Drawing.Size(137, 20)
        Me.tbxSQLPass.TabIndex = 15
        '
        'tbxSQLUser
        '
        Me.tbxSQLUser.Location = New System.Drawing.Point(84, 39)
        Me.tbxSQLUser.Name = "tbxSQLUser"
        Me.tbxSQLUser.Size = New System.Drawing.Size(137, 20)
        Me.tbxSQLUser.TabIndex = 14
        '
        'tbxSQLServer
        '
        Me.tbxSQLServer.Location = New System.Drawing.Point(84, 13)
        Me.tbxSQLServer.Name = "tbxSQLServer"
        Me.tbxSQLServer.Size = New System.Drawing.Size(137, 20)
        Me.tbxSQLServer.TabIndex = 13
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(25, 94)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl5.TabIndex = 12
        Me.LabelControl5.Text = "Database :"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(25, 68)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Password :"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(49, 42)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl7.TabIndex = 10
        Me.LabelControl7.Text = "User :"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl8.TabIndex = 9
        Me.LabelControl8.Text = "Server Name :"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.btnMysqlTest)
        Me.XtraTabPage1.Controls.Add(Me.tbxMySQLDB)
        Me.XtraTabPage1.Controls.Add(Me.tbxMySQLPass)
        Me.XtraTabPage1.Controls.Add(Me.tbxMySQLUser)
        Me.XtraTabPage1.Controls.Add(Me.tbxMySQLServer)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl4)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl3)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl2)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(231, 153)
        Me.XtraTabPage1.Text = "  MySQL  "
        '
        'btnMysqlTest
        '
        Me.btnMysqlTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMysqlTest.Location = New System.Drawing.Point(121, 121)
        Me.btnMysqlTest.Name = "btnMysqlTest"
        Me.btnMysqlTest.Size = New System.Drawing.Size(100, 29)
        Me.btnMysqlTest.TabIndex = 8
        Me.btnMysqlTest.Text = "Test Connection"
        '
        'tbxMySQLDB
        '
        Me.tbxMySQLDB.Location = New System.Drawing.Point(84, 91)
        Me.tbxMySQLDB.Name = "tbxMySQLDB"
        Me.tbxMySQLDB.Size = New System.Drawing.Size(137, 20)
        Me.tbxMySQLDB.TabIndex = 7
        '
        'tbxMySQLPass
        '
        Me.tbxMySQLPass.Location = New System.Drawing.Point(84, 65)
        Me.tbxMySQLPass.Name = "tbxMySQLPass"
        Me.tbxMySQLPass.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.tbxMySQLPass.Size = New System.Drawing.Size(137, 20)
        Me.tbxMySQLPass.TabIndex = 6
        '
        'tbxMySQLUser
        '
        Me.tbxMySQLUser.Location = New System.Drawing.Point(84, 39)
        Me.tbxMySQLUser.Name = "tbxMySQLUser"
        Me.tbxMySQLUser.Size = New System.Drawing.Size(137, 20)
        Me.tbxMySQLUser.TabIndex = 5
        '
        'tbxMySQLServer
        '
        Me.tbxMySQLServer.Location = New System.Drawing.Point(84, 13)
        Me.tbxMySQLServer.Name = "tbxMySQLServer"
        Me.tbxMySQLServer.Size = New System.Drawing.Size(137, 20)
        Me.tbxMySQLServer.TabIndex = 4
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(25, 94)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Database :"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(25, 68)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Password :"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(49, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "User :"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Server Name :"
        '
        'tbnOK
        '
        Me.tbnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbnOK.Location = New System.Drawing.Point(167, 193)
        Me.tbnOK.Name = "tbnOK"
        Me.tbnOK.Size = New System.Drawing.Size(75, 31)
        Me.tbnOK.TabIndex = 1
        Me.tbnOK.Text = "OK"
        '
        'serverSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(243, 226)
        Me.Controls.Add(Me.tbnOK)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "serverSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connection Setting"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.tbxSQLDB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxSQLPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxSQLUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxSQLServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        CType(Me.tbxMySQLDB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMySQLPass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMySQLUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbxMySQLServer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tbnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxMySQLPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxMySQLUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxMySQLServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents tbxMySQLDB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnMysqlTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSQLTest As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tbxSQLDB As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxSQLPass As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxSQLUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tbxSQLServer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
End Class
