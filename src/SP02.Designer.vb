<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SP02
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
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem6 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SP02))
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem7 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip
        Dim ToolTipItem8 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.btnRestore = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbTheme = New DevExpress.XtraEditors.ComboBoxEdit
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbxScrapValue = New DevExpress.XtraEditors.TextEdit
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rdoScrapFlag = New DevExpress.XtraEditors.RadioGroup
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rdoClacFlag = New DevExpress.XtraEditors.RadioGroup
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rdoDepreType = New DevExpress.XtraEditors.RadioGroup
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cmbTheme.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.rdoScrapFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.rdoClacFlag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.rdoDepreType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnRestore)
        Me.PanelControl1.Controls.Add(Me.btnClose)
        Me.PanelControl1.Controls.Add(Me.btnOK)
        Me.PanelControl1.Controls.Add(Me.XtraTabControl1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(334, 295)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Text = "PanelControl1"
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.Location = New System.Drawing.Point(5, 263)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(113, 28)
        Me.btnRestore.TabIndex = 3
        Me.btnRestore.Text = "Restore Default..."
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(266, 263)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(63, 28)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(197, 263)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(5, 5)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(328, 258)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        Me.XtraTabControl1.Text = "XtraTabControl1"
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.GroupBox1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(319, 227)
        Me.XtraTabPage1.Text = "  General  "
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbTheme)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(311, 52)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Theme"
        '
        'cmbTheme
        '
        Me.cmbTheme.EditValue = "Black"
        Me.cmbTheme.Location = New System.Drawing.Point(17, 19)
        Me.cmbTheme.Name = "cmbTheme"
        Me.cmbTheme.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTheme.Properties.Items.AddRange(New Object() {"Black", "Blue", "Money Twins", "The Asphalt World", "Caramel", "Lilian"})
        Me.cmbTheme.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbTheme.Size = New System.Drawing.Size(135, 20)
        Me.cmbTheme.TabIndex = 0
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.Label1)
        Me.XtraTabPage2.Controls.Add(Me.tbxScrapValue)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox4)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox3)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox2)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(319, 227)
        Me.XtraTabPage2.Text = "  Default Value  "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(170, 127)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Scrap value (Baht) :"
        '
        'tbxScrapValue
        '
        Me.tbxScrapValue.EnterMoveNextControl = True
        Me.tbxScrapValue.Location = New System.Drawing.Point(173, 143)
        Me.tbxScrapValue.Name = "tbxScrapValue"
        Me.tbxScrapValue.Properties.Appearance.Options.UseTextOptions = True
        Me.tbxScrapValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.tbxScrapValue.Properties.DisplayFormat.FormatString = "n3"
        Me.tbxScrapValue.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxScrapValue.Properties.EditFormat.FormatString = "n3"
        Me.tbxScrapValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.tbxScrapValue.Properties.Mask.EditMask = "n3"
        Me.tbxScrapValue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.tbxScrapValue.Size = New System.Drawing.Size(132, 20)
        ToolTipItem5.Text = "ราคาซาก"
        SuperToolTip3.Items.Add(ToolTipItem5)
        Me.tbxScrapValue.SuperTip = SuperToolTip3
        Me.tbxScrapValue.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rdoScrapFlag)
        Me.GroupBox4.Location = New System.Drawing.Point(5, 121)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(153, 100)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Scrap Flag"
        '
        'rdoScrapFlag
        '
        Me.rdoScrapFlag.EditValue = "EX"
        Me.rdoScrapFlag.Location = New System.Drawing.Point(10, 20)
        Me.rdoScrapFlag.Name = "rdoScrapFlag"
        Me.rdoScrapFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("IN", "Include"), New DevExpress.XtraEditors.Controls.RadioGroupItem("EX", "Exclude")})
        Me.rdoScrapFlag.Size = New System.Drawing.Size(132, 45)
        ToolTipItem6.Text = resources.GetString("ToolTipItem2.Text")
        SuperToolTip5.Items.Add(ToolTipItem6)
        Me.rdoScrapFlag.SuperTip = SuperToolTip5
        Me.rdoScrapFlag.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rdoClacFlag)
        Me.GroupBox3.Location = New System.Drawing.Point(164, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 111)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Calculation Flag"
        '
        'rdoClacFlag
        '
        Me.rdoClacFlag.EditValue = "D"
        Me.rdoClacFlag.Enabled = False
        Me.rdoClacFlag.Location = New System.Drawing.Point(9, 21)
        Me.rdoClacFlag.Name = "rdoClacFlag"
        Me.rdoClacFlag.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("D", "By days"), New DevExpress.XtraEditors.Controls.RadioGroupItem("M", "By month")})
        Me.rdoClacFlag.Size = New System.Drawing.Size(132, 45)
        ToolTipItem7.Text = resources.GetString("ToolTipItem3.Text")
        SuperToolTip6.Items.Add(ToolTipItem7)
        Me.rdoClacFlag.SuperTip = SuperToolTip6
        Me.rdoClacFlag.TabIndex = 6
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoDepreType)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(153, 111)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Depre. Type"
        '
        'rdoDepreType
        '
        Me.rdoDepreType.EditValue = "SL"
        Me.rdoDepreType.Location = New System.Drawing.Point(10, 21)
        Me.rdoDepreType.Name = "rdoDepreType"
        Me.rdoDepreType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("SL", "Straight Line"), New DevExpress.XtraEditors.Controls.RadioGroupItem("DB", "Declineing Balance"), New DevExpress.XtraEditors.Controls.RadioGroupItem("SYD", "Sum of year digit")})
        Me.rdoDepreType.Size = New System.Drawing.Size(132, 73)
        ToolTipItem8.Text = "รูปแบบการคิดค่าเสื่อมราคา"
        SuperToolTip7.Items.Add(ToolTipItem8)
        Me.rdoDepreType.SuperTip = SuperToolTip7
        Me.rdoDepreType.TabIndex = 4
        '
        'SP02
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 295)
        Me.Controls.Add(Me.PanelControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SP02"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Options"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cmbTheme.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.tbxScrapValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.rdoScrapFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.rdoClacFlag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.rdoDepreType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTheme As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRestore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDepreType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoClacFlag As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents rdoScrapFlag As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxScrapValue As DevExpress.XtraEditors.TextEdit
End Class
