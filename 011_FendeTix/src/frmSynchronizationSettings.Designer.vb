<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSynchronizationSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lstUsername As System.Windows.Forms.ComboBox
    Friend WithEvents lblAdUsername As DraderelLabel
    Friend WithEvents txtDefaultPassword As System.Windows.Forms.TextBox
    Friend WithEvents lstDefaultUserType As System.Windows.Forms.ComboBox
    Friend WithEvents DraderelLabel1 As DraderelLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkAuthActiveDirectory As System.Windows.Forms.RadioButton
    Friend WithEvents chkAuthPassword As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DraderelLabel3 As DraderelLabel
    Friend WithEvents DraderelLabel4 As DraderelLabel
    Friend WithEvents DraderelUpDown As MagnoUp
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtSyncRate As System.Windows.Forms.TextBox
    Friend WithEvents DraderelLabel2 As DraderelLabel
    Friend WithEvents DraderelLabel5 As DraderelLabel
    Friend WithEvents btnImportSecurityPolicy As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSynchronizationSettings))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lstUsername = New System.Windows.Forms.ComboBox
        Me.lblAdUsername = New DraderelLabel
        Me.txtDefaultPassword = New System.Windows.Forms.TextBox
        Me.lstDefaultUserType = New System.Windows.Forms.ComboBox
        Me.DraderelLabel1 = New DraderelLabel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkAuthActiveDirectory = New System.Windows.Forms.RadioButton
        Me.chkAuthPassword = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DraderelLabel2 = New DraderelLabel
        Me.btnImportSecurityPolicy = New System.Windows.Forms.Button
        Me.DraderelLabel5 = New DraderelLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.DraderelUpDown = New MagnoUp
        Me.txtSyncRate = New System.Windows.Forms.TextBox
        Me.DraderelLabel4 = New DraderelLabel
        Me.DraderelLabel3 = New DraderelLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 22)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 437
        Me.PictureBox1.TabStop = False
        '
        'lstUsername
        '
        Me.lstUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUsername.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUsername.Items.AddRange(New Object() {"Active Directory Windows NT Logon Name", "Active Directory Windows 9x Logon Name"})
        Me.lstUsername.Location = New System.Drawing.Point(58, 54)
        Me.lstUsername.Name = "lstUsername"
        Me.lstUsername.Size = New System.Drawing.Size(345, 21)
        Me.lstUsername.TabIndex = 440
        '
        'lblAdUsername
        '
        Me.lblAdUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAdUsername.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAdUsername.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdUsername.Location = New System.Drawing.Point(58, 20)
        Me.lblAdUsername.Name = "lblAdUsername"
        Me.lblAdUsername.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.lblAdUsername.Size = New System.Drawing.Size(345, 31)
        Me.lblAdUsername.TabIndex = 439
        Me.lblAdUsername.Text = "While importing, use one of the following as the username:"
        '
        'txtDefaultPassword
        '
        Me.txtDefaultPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultPassword.Enabled = False
        Me.txtDefaultPassword.Location = New System.Drawing.Point(122, 124)
        Me.txtDefaultPassword.Name = "txtDefaultPassword"
        Me.txtDefaultPassword.Size = New System.Drawing.Size(283, 20)
        Me.txtDefaultPassword.TabIndex = 444
        Me.txtDefaultPassword.Text = ""
        '
        'lstDefaultUserType
        '
        Me.lstDefaultUserType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDefaultUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDefaultUserType.Items.AddRange(New Object() {"Staff Member", "Administrator", "Technician", "Customer"})
        Me.lstDefaultUserType.Location = New System.Drawing.Point(14, 107)
        Me.lstDefaultUserType.Name = "lstDefaultUserType"
        Me.lstDefaultUserType.Size = New System.Drawing.Size(391, 21)
        Me.lstDefaultUserType.TabIndex = 442
        '
        'DraderelLabel1
        '
        Me.DraderelLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel1.Location = New System.Drawing.Point(14, 86)
        Me.DraderelLabel1.Name = "DraderelLabel1"
        Me.DraderelLabel1.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.DraderelLabel1.Size = New System.Drawing.Size(391, 15)
        Me.DraderelLabel1.TabIndex = 441
        Me.DraderelLabel1.Text = "By default, import users as:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(351, 459)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 447
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(270, 459)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 446
        Me.btnOK.Text = "&OK"
        '
        'chkAuthActiveDirectory
        '
        Me.chkAuthActiveDirectory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAuthActiveDirectory.Checked = True
        Me.chkAuthActiveDirectory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAuthActiveDirectory.Location = New System.Drawing.Point(12, 57)
        Me.chkAuthActiveDirectory.Name = "chkAuthActiveDirectory"
        Me.chkAuthActiveDirectory.Size = New System.Drawing.Size(392, 29)
        Me.chkAuthActiveDirectory.TabIndex = 450
        Me.chkAuthActiveDirectory.TabStop = True
        Me.chkAuthActiveDirectory.Text = "Imported user accounts will authenticate against Active Directory."
        '
        'chkAuthPassword
        '
        Me.chkAuthPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAuthPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAuthPassword.Location = New System.Drawing.Point(12, 97)
        Me.chkAuthPassword.Name = "chkAuthPassword"
        Me.chkAuthPassword.Size = New System.Drawing.Size(392, 27)
        Me.chkAuthPassword.TabIndex = 451
        Me.chkAuthPassword.Text = "Imported user accounts will be assigned the following password, which can be left" & _
            " blank."
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lstUsername)
        Me.GroupBox1.Controls.Add(Me.lblAdUsername)
        Me.GroupBox1.Controls.Add(Me.lstDefaultUserType)
        Me.GroupBox1.Controls.Add(Me.DraderelLabel1)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(7, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 144)
        Me.GroupBox1.TabIndex = 452
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.DraderelLabel2)
        Me.GroupBox2.Controls.Add(Me.btnImportSecurityPolicy)
        Me.GroupBox2.Controls.Add(Me.chkAuthPassword)
        Me.GroupBox2.Controls.Add(Me.txtDefaultPassword)
        Me.GroupBox2.Controls.Add(Me.chkAuthActiveDirectory)
        Me.GroupBox2.Controls.Add(Me.DraderelLabel5)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(7, 159)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 210)
        Me.GroupBox2.TabIndex = 453
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Active Directory or Password Authentication"
        '
        'DraderelLabel2
        '
        Me.DraderelLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelLabel2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DraderelLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel2.Location = New System.Drawing.Point(12, 23)
        Me.DraderelLabel2.Name = "DraderelLabel2"
        Me.DraderelLabel2.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.DraderelLabel2.Size = New System.Drawing.Size(392, 26)
        Me.DraderelLabel2.TabIndex = 455
        Me.DraderelLabel2.Text = "You can always change these settings individually at a later time."
        '
        'btnImportSecurityPolicy
        '
        Me.btnImportSecurityPolicy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportSecurityPolicy.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnImportSecurityPolicy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImportSecurityPolicy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportSecurityPolicy.Location = New System.Drawing.Point(223, 176)
        Me.btnImportSecurityPolicy.Name = "btnImportSecurityPolicy"
        Me.btnImportSecurityPolicy.Size = New System.Drawing.Size(182, 23)
        Me.btnImportSecurityPolicy.TabIndex = 454
        Me.btnImportSecurityPolicy.Text = "Imported Account Restrictions"
        '
        'DraderelLabel5
        '
        Me.DraderelLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelLabel5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel5.Location = New System.Drawing.Point(12, 158)
        Me.DraderelLabel5.Name = "DraderelLabel5"
        Me.DraderelLabel5.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.DraderelLabel5.Size = New System.Drawing.Size(392, 26)
        Me.DraderelLabel5.TabIndex = 456
        Me.DraderelLabel5.Text = "Specify the default import restrictions given to newly-imported accounts."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.DraderelUpDown)
        Me.GroupBox3.Controls.Add(Me.txtSyncRate)
        Me.GroupBox3.Controls.Add(Me.DraderelLabel4)
        Me.GroupBox3.Controls.Add(Me.DraderelLabel3)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(7, 375)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 75)
        Me.GroupBox3.TabIndex = 454
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Auto-Import Interval Rate"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(322, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 15)
        Me.Label27.TabIndex = 444
        Me.Label27.Text = "minutes(s)."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DraderelUpDown
        '
        Me.DraderelUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelUpDown.Location = New System.Drawing.Point(297, 46)
        Me.DraderelUpDown.Name = "DraderelUpDown"
        Me.DraderelUpDown.Size = New System.Drawing.Size(17, 16)
        Me.DraderelUpDown.TabIndex = 442
        '
        'txtSyncRate
        '
        Me.txtSyncRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSyncRate.Location = New System.Drawing.Point(264, 43)
        Me.txtSyncRate.Multiline = True
        Me.txtSyncRate.Name = "txtSyncRate"
        Me.txtSyncRate.ReadOnly = True
        Me.txtSyncRate.Size = New System.Drawing.Size(52, 21)
        Me.txtSyncRate.TabIndex = 443
        Me.txtSyncRate.Text = ""
        '
        'DraderelLabel4
        '
        Me.DraderelLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelLabel4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel4.Location = New System.Drawing.Point(12, 46)
        Me.DraderelLabel4.Name = "DraderelLabel4"
        Me.DraderelLabel4.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.DraderelLabel4.Size = New System.Drawing.Size(240, 15)
        Me.DraderelLabel4.TabIndex = 441
        Me.DraderelLabel4.Text = "Check for new users every:"
        '
        'DraderelLabel3
        '
        Me.DraderelLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel3.Location = New System.Drawing.Point(12, 18)
        Me.DraderelLabel3.Name = "DraderelLabel3"
        Me.DraderelLabel3.PanelColorMode = TheDraderelPanelColor.DraderelAmbientColor
        Me.DraderelLabel3.Size = New System.Drawing.Size(393, 18)
        Me.DraderelLabel3.TabIndex = 440
        Me.DraderelLabel3.Text = "Specify the import interval rate."
        '
        'frmSynchronizationSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(436, 493)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSynchronizationSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Import Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
