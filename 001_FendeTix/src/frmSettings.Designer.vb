<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.tbMain = New System.Windows.Forms.TabControl()
        Me.tbGeneral = New System.Windows.Forms.TabPage()
        Me.DraderelPanel1 = New FendeTix.DraderelPanel()
        Me.CtrlTextSeparator16 = New FendeTix.ctrlTextSeparator()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.btnCheckForUpdates = New System.Windows.Forms.Button()
        Me.chkNewlySubmitted = New System.Windows.Forms.CheckBox()
        Me.chkForUpdates = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnConnectionSettings = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnConfigSendTo = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DraderelPanel2 = New FendeTix.DraderelPanel()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCompanyInformation = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.chkTabTitles = New System.Windows.Forms.CheckBox()
        Me.tbMain.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMain.Controls.Add(Me.tbGeneral)
        Me.tbMain.Controls.Add(Me.TabPage1)
        Me.tbMain.Location = New System.Drawing.Point(8, 8)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(427, 440)
        Me.tbMain.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.DraderelPanel1)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(419, 414)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.White
        Me.DraderelPanel1.Controls.Add(Me.CtrlTextSeparator16)
        Me.DraderelPanel1.Controls.Add(Me.GroupBox2)
        Me.DraderelPanel1.Controls.Add(Me.GroupBox1)
        Me.DraderelPanel1.Controls.Add(Me.GroupBox6)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.DocumentBackground
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(419, 414)
        Me.DraderelPanel1.TabIndex = 4
        '
        'CtrlTextSeparator16
        '
        Me.CtrlTextSeparator16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator16.Location = New System.Drawing.Point(21, 322)
        Me.CtrlTextSeparator16.Name = "CtrlTextSeparator16"
        Me.CtrlTextSeparator16.SeparatorText = "Update"
        Me.CtrlTextSeparator16.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator16.TabIndex = 58
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkTabTitles)
        Me.GroupBox2.Controls.Add(Me.PictureBox10)
        Me.GroupBox2.Controls.Add(Me.btnCheckForUpdates)
        Me.GroupBox2.Controls.Add(Me.chkNewlySubmitted)
        Me.GroupBox2.Controls.Add(Me.chkForUpdates)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(9, 223)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(402, 180)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Interface and Updates"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(12, 127)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 60
        Me.PictureBox10.TabStop = False
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckForUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(246, 136)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(146, 23)
        Me.btnCheckForUpdates.TabIndex = 61
        Me.btnCheckForUpdates.Text = "Check for Updates"
        '
        'chkNewlySubmitted
        '
        Me.chkNewlySubmitted.AutoSize = True
        Me.chkNewlySubmitted.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNewlySubmitted.Location = New System.Drawing.Point(12, 29)
        Me.chkNewlySubmitted.Name = "chkNewlySubmitted"
        Me.chkNewlySubmitted.Size = New System.Drawing.Size(190, 18)
        Me.chkNewlySubmitted.TabIndex = 0
        Me.chkNewlySubmitted.Text = "Make newly-submitted items bold."
        Me.chkNewlySubmitted.UseVisualStyleBackColor = True
        '
        'chkForUpdates
        '
        Me.chkForUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForUpdates.Location = New System.Drawing.Point(50, 131)
        Me.chkForUpdates.Name = "chkForUpdates"
        Me.chkForUpdates.Size = New System.Drawing.Size(190, 24)
        Me.chkForUpdates.TabIndex = 62
        Me.chkForUpdates.Text = "Check for updates automatically."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btnConnectionSettings)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 113)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connection and Logon"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 291
        Me.PictureBox1.TabStop = False
        '
        'btnConnectionSettings
        '
        Me.btnConnectionSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConnectionSettings.Location = New System.Drawing.Point(234, 54)
        Me.btnConnectionSettings.Name = "btnConnectionSettings"
        Me.btnConnectionSettings.Size = New System.Drawing.Size(153, 23)
        Me.btnConnectionSettings.TabIndex = 19
        Me.btnConnectionSettings.Text = "&Connection Settings"
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(55, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(337, 34)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "To configure connection settings and logon information, click Connection Settings" & _
            "."
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnConfigSendTo)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(9, 134)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(402, 80)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Send To and Recent Items"
        '
        'btnConfigSendTo
        '
        Me.btnConfigSendTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigSendTo.Location = New System.Drawing.Point(297, 40)
        Me.btnConfigSendTo.Name = "btnConfigSendTo"
        Me.btnConfigSendTo.Size = New System.Drawing.Size(90, 23)
        Me.btnConfigSendTo.TabIndex = 12
        Me.btnConfigSendTo.Text = "&Configure"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(16, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(302, 39)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "To configure the Send To menu and Recent Items menu, click Configure."
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DraderelPanel2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(419, 368)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Reporting and Contact Information"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.White
        Me.DraderelPanel2.Controls.Add(Me.txtCompanyName)
        Me.DraderelPanel2.Controls.Add(Me.Label9)
        Me.DraderelPanel2.Controls.Add(Me.btnCompanyInformation)
        Me.DraderelPanel2.Controls.Add(Me.Label4)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.DocumentBackground
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(419, 368)
        Me.DraderelPanel2.TabIndex = 1
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(142, 57)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(253, 20)
        Me.txtCompanyName.TabIndex = 295
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(12, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(126, 15)
        Me.Label9.TabIndex = 294
        Me.Label9.Text = "Company name:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCompanyInformation
        '
        Me.btnCompanyInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCompanyInformation.Location = New System.Drawing.Point(268, 88)
        Me.btnCompanyInformation.Name = "btnCompanyInformation"
        Me.btnCompanyInformation.Size = New System.Drawing.Size(127, 23)
        Me.btnCompanyInformation.TabIndex = 3
        Me.btnCompanyInformation.Text = "Company Information"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(12, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(400, 28)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "You can customize the company name that appears on reports as well as your busine" & _
            "ss' information."
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Location = New System.Drawing.Point(359, 454)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "&Apply"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(277, 454)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(195, 454)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        '
        'chkTabTitles
        '
        Me.chkTabTitles.AutoSize = True
        Me.chkTabTitles.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTabTitles.Location = New System.Drawing.Point(12, 57)
        Me.chkTabTitles.Name = "chkTabTitles"
        Me.chkTabTitles.Size = New System.Drawing.Size(213, 18)
        Me.chkTabTitles.TabIndex = 63
        Me.chkTabTitles.Text = "Use summaries for document tab titles."
        Me.chkTabTitles.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(444, 486)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.tbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Desktop Client Settings"
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.DraderelPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfigSendTo As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents btnCompanyInformation As System.Windows.Forms.Button
    Friend WithEvents btnConnectionSettings As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewlySubmitted As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator16 As FendeTix.ctrlTextSeparator
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCheckForUpdates As System.Windows.Forms.Button
    Friend WithEvents chkForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents chkTabTitles As System.Windows.Forms.CheckBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
End Class
