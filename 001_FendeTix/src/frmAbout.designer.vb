<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblReleasedDate As System.Windows.Forms.Label
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel4 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.MagnoPanel3 = New FendeTix.MagnoPanel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblAppName = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator()
        Me.lblReleasedDate = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator()
        Me.MagnoPanel1 = New FendeTix.MagnoPanel()
        Me.MagnoPanel2 = New FendeTix.MagnoPanel()
        Me.MagnoPanel4 = New FendeTix.MagnoPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MagnoPanel5 = New FendeTix.MagnoPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MagnoPanel3.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(15, 11)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.lblVersion)
        Me.MagnoPanel3.Controls.Add(Me.Label1)
        Me.MagnoPanel3.Controls.Add(Me.lblInfo)
        Me.MagnoPanel3.Controls.Add(Me.lblAppName)
        Me.MagnoPanel3.Controls.Add(Me.CtrlTextSeparator1)
        Me.MagnoPanel3.Controls.Add(Me.lblReleasedDate)
        Me.MagnoPanel3.Controls.Add(Me.CtrlTextSeparator2)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 67)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.DefaultWhite
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(441, 306)
        Me.MagnoPanel3.TabIndex = 242
        '
        'lblVersion
        '
        Me.lblVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVersion.Location = New System.Drawing.Point(16, 194)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(369, 20)
        Me.lblVersion.TabIndex = 242
        Me.lblVersion.Text = "[Version]"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(16, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(419, 38)
        Me.Label1.TabIndex = 241
        Me.Label1.Text = "This computer software, as well as all of its components, is the property of Magn" & _
            "oware Systems, Inc."
        '
        'lblInfo
        '
        Me.lblInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInfo.Location = New System.Drawing.Point(18, 47)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(352, 33)
        Me.lblInfo.TabIndex = 229
        Me.lblInfo.Text = "Copyright 2009 Fendetix Inc."
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAppName
        '
        Me.lblAppName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(18, 28)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(352, 15)
        Me.lblAppName.TabIndex = 226
        Me.lblAppName.Text = "DranoTro Desktop Client"
        Me.lblAppName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(16, 172)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Version Information"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(419, 16)
        Me.CtrlTextSeparator1.TabIndex = 240
        '
        'lblReleasedDate
        '
        Me.lblReleasedDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblReleasedDate.Location = New System.Drawing.Point(16, 221)
        Me.lblReleasedDate.Name = "lblReleasedDate"
        Me.lblReleasedDate.Size = New System.Drawing.Size(369, 20)
        Me.lblReleasedDate.TabIndex = 238
        Me.lblReleasedDate.Text = "[Released]"
        Me.lblReleasedDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(16, 99)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Legal Notice"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(419, 16)
        Me.CtrlTextSeparator2.TabIndex = 232
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel2)
        Me.MagnoPanel1.Controls.Add(Me.btnOK)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel1.Location = New System.Drawing.Point(441, 67)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.DefaultOnOff
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelUseGradient = True
        Me.MagnoPanel1.Size = New System.Drawing.Size(104, 306)
        Me.MagnoPanel1.TabIndex = 241
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.Default1Black
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(1, 306)
        Me.MagnoPanel2.TabIndex = 13
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.Gradient2Very_Dark_Red
        Me.MagnoPanel4.PanelEnableGlass = True
        Me.MagnoPanel4.PanelRedrawLabels = True
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(545, 67)
        Me.MagnoPanel4.TabIndex = 243
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 66)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.DefaultSilver
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(545, 1)
        Me.MagnoPanel5.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(56, -4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(420, 71)
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(545, 373)
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About"
        Me.MagnoPanel3.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.MagnoPanel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
