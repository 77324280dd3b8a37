<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuthentication
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlSeparator_VeryLong1 As FendeTix.ctrlSeparator
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents chkRemember As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAuthentication))
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.btnLogin = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblUserName = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.CtrlSeparator_VeryLong1 = New FendeTix.ctrlSeparator
        Me.chkRemember = New System.Windows.Forms.CheckBox
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 12.75!)
        Me.txtPassword.Location = New System.Drawing.Point(103, 50)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(229, 28)
        Me.txtPassword.TabIndex = 244
        '
        'txtUserName
        '
        Me.txtUserName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 12.75!)
        Me.txtUserName.Location = New System.Drawing.Point(103, 14)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(229, 28)
        Me.txtUserName.TabIndex = 243
        '
        'btnLogin
        '
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(10, 13)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(92, 23)
        Me.btnLogin.TabIndex = 247
        Me.btnLogin.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(10, 42)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 23)
        Me.btnCancel.TabIndex = 248
        Me.btnCancel.Text = "&Cancel"
        '
        'lblUserName
        '
        Me.lblUserName.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblUserName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserName.Location = New System.Drawing.Point(19, 19)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(72, 15)
        Me.lblUserName.TabIndex = 250
        Me.lblUserName.Text = "User Name:"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPassword
        '
        Me.lblPassword.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(19, 55)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(72, 15)
        Me.lblPassword.TabIndex = 251
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 254
        Me.PictureBox1.TabStop = False
        '
        'lblHeader
        '
        Me.lblHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(49, 20)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(324, 15)
        Me.lblHeader.TabIndex = 255
        Me.lblHeader.Text = "Please enter a higher-level username and password."
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlSeparator_VeryLong1
        '
        Me.CtrlSeparator_VeryLong1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CtrlSeparator_VeryLong1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CtrlSeparator_VeryLong1.Location = New System.Drawing.Point(4, 85)
        Me.CtrlSeparator_VeryLong1.Name = "CtrlSeparator_VeryLong1"
        Me.CtrlSeparator_VeryLong1.Size = New System.Drawing.Size(339, 16)
        Me.CtrlSeparator_VeryLong1.TabIndex = 279
        '
        'chkRemember
        '
        Me.chkRemember.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkRemember.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRemember.Location = New System.Drawing.Point(19, 101)
        Me.chkRemember.Name = "chkRemember"
        Me.chkRemember.Size = New System.Drawing.Size(306, 24)
        Me.chkRemember.TabIndex = 287
        Me.chkRemember.Text = "&Remember this username and password."
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel4)
        Me.MagnoPanel1.Controls.Add(Me.btnLogin)
        Me.MagnoPanel1.Controls.Add(Me.btnCancel)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel1.Location = New System.Drawing.Point(346, 54)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.WhiteContainer
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(113, 136)
        Me.MagnoPanel1.TabIndex = 288
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.BlueBorder
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(1, 136)
        Me.MagnoPanel4.TabIndex = 249
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel2.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel2.Controls.Add(Me.lblHeader)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.BlueBorder
        Me.MagnoPanel2.PanelEnableGlass = True
        Me.MagnoPanel2.PanelRedrawLabels = True
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(459, 54)
        Me.MagnoPanel2.TabIndex = 289
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 53)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.GradientBlue
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(459, 1)
        Me.MagnoPanel5.TabIndex = 256
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.CtrlSeparator_VeryLong1)
        Me.MagnoPanel3.Controls.Add(Me.lblPassword)
        Me.MagnoPanel3.Controls.Add(Me.lblUserName)
        Me.MagnoPanel3.Controls.Add(Me.txtPassword)
        Me.MagnoPanel3.Controls.Add(Me.chkRemember)
        Me.MagnoPanel3.Controls.Add(Me.txtUserName)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 54)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.VeryWhite
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(346, 136)
        Me.MagnoPanel3.TabIndex = 290
        '
        'frmAuthentication
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(459, 190)
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAuthentication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Authentication"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        Me.MagnoPanel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents MagnoPanel5 As MagnoPanel
End Class
