<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFeedback
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents lstOperatingSystem As System.Windows.Forms.ComboBox
    Friend WithEvents lstType As System.Windows.Forms.ComboBox
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel4 As FendeTix.DraderelPanel
    Friend WithEvents pnlSubmit As FendeTix.DraderelPanel
    Friend WithEvents progWait As FendeTix.DraderelProgressCool
    Friend DraderelBalloon As DraderelBalloon.DraderelBalloon
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFeedback))
        Me.btnSubmit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblheader = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.lstType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstOperatingSystem = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.DraderelBalloon = New DraderelBalloon.DraderelBalloon
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.pnlSubmit = New FendeTix.DraderelPanel
        Me.progWait = New FendeTix.DraderelProgressCool
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel1.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
        Me.pnlSubmit.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSubmit
        '
        Me.btnSubmit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSubmit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubmit.Location = New System.Drawing.Point(12, 11)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 505
        Me.btnSubmit.Text = "&Submit"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(12, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 281
        Me.btnCancel.Text = "&Cancel"
        '
        'lblheader
        '
        Me.lblheader.BackColor = System.Drawing.Color.Transparent
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(43, 15)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(340, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Questions, Comments, Technical Support, and Feedback"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(11, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 288
        Me.Label1.Text = "Type:"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(454, 16)
        Me.CtrlTextSeparator1.TabIndex = 289
        '
        'lstType
        '
        Me.lstType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Questions or Comments", "Request for New Feature", "Problem With Software", "Trial Extension"})
        Me.lstType.Location = New System.Drawing.Point(83, 39)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(378, 21)
        Me.lstType.TabIndex = 500
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSummary.Location = New System.Drawing.Point(87, 143)
        Me.txtSummary.MaxLength = 255
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(378, 20)
        Me.txtSummary.TabIndex = 502
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(87, 178)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(378, 158)
        Me.txtDescription.TabIndex = 503
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 17)
        Me.Label3.TabIndex = 293
        Me.Label3.Text = "Description:"
        '
        'lstOperatingSystem
        '
        Me.lstOperatingSystem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstOperatingSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOperatingSystem.Items.AddRange(New Object() {"Microsoft Windows 7", "Microsoft Windows Vista", "Microsoft Windows Server 2003", "Microsoft Windows XP", "Microsoft Windows 2000", "Microsoft Windows Me", "Microsoft Windows 98", "Microsoft Windows 95", "Other"})
        Me.lstOperatingSystem.Location = New System.Drawing.Point(83, 72)
        Me.lstOperatingSystem.Name = "lstOperatingSystem"
        Me.lstOperatingSystem.Size = New System.Drawing.Size(378, 21)
        Me.lstOperatingSystem.TabIndex = 501
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(11, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 30)
        Me.Label5.TabIndex = 296
        Me.Label5.Text = "Operating System:"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 112)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Summary and Description"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(454, 16)
        Me.CtrlTextSeparator2.TabIndex = 298
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(11, 351)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Contact Information"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(454, 16)
        Me.CtrlTextSeparator3.TabIndex = 299
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(87, 382)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(378, 20)
        Me.txtEmail.TabIndex = 504
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(11, 385)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 300
        Me.Label4.Text = "Email:"
        '
        'DraderelBalloon
        '
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.Controls.Add(Me.btnSubmit)
        Me.DraderelPanel1.Controls.Add(Me.btnCancel)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel1.Location = New System.Drawing.Point(480, 47)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = True
        Me.DraderelPanel1.Size = New System.Drawing.Size(99, 424)
        Me.DraderelPanel1.TabIndex = 303
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = True
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 424)
        Me.DraderelPanel2.TabIndex = 506
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(66, Byte), Integer))
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel4)
        Me.DraderelPanel3.Controls.Add(Me.lblheader)
        Me.DraderelPanel3.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelBottom = False
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel3.PanelEnableGlass = True
        Me.DraderelPanel3.PanelEnableGlassFull = False
        Me.DraderelPanel3.PanelEnableShadow = False
        Me.DraderelPanel3.PanelRedrawLabels = True
        Me.DraderelPanel3.PanelTop = Nothing
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(579, 47)
        Me.DraderelPanel3.TabIndex = 304
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 46)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkBorder
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(579, 1)
        Me.DraderelPanel4.TabIndex = 2
        '
        'pnlSubmit
        '
        Me.pnlSubmit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlSubmit.Controls.Add(Me.progWait)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlSubmit.Controls.Add(Me.Label4)
        Me.pnlSubmit.Controls.Add(Me.Label2)
        Me.pnlSubmit.Controls.Add(Me.lstType)
        Me.pnlSubmit.Controls.Add(Me.txtSummary)
        Me.pnlSubmit.Controls.Add(Me.txtDescription)
        Me.pnlSubmit.Controls.Add(Me.Label3)
        Me.pnlSubmit.Controls.Add(Me.lstOperatingSystem)
        Me.pnlSubmit.Controls.Add(Me.Label5)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlSubmit.Controls.Add(Me.txtEmail)
        Me.pnlSubmit.Controls.Add(Me.Label1)
        Me.pnlSubmit.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlSubmit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSubmit.Location = New System.Drawing.Point(0, 47)
        Me.pnlSubmit.Name = "pnlSubmit"
        Me.pnlSubmit.PanelBottom = False
        Me.pnlSubmit.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlSubmit.PanelEnableGlass = False
        Me.pnlSubmit.PanelEnableGlassFull = False
        Me.pnlSubmit.PanelEnableShadow = False
        Me.pnlSubmit.PanelRedrawLabels = False
        Me.pnlSubmit.PanelTop = Nothing
        Me.pnlSubmit.PanelUseGradient = False
        Me.pnlSubmit.Size = New System.Drawing.Size(480, 424)
        Me.pnlSubmit.TabIndex = 305
        '
        'progWait
        '
        Me.progWait.CurrentlyEnabled = True
        Me.progWait.CurrentStep = 7
        Me.progWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progWait.Location = New System.Drawing.Point(0, 0)
        Me.progWait.Name = "progWait"
        Me.progWait.Size = New System.Drawing.Size(480, 424)
        Me.progWait.TabIndex = 505
        Me.progWait.Visible = False
        '
        'frmFeedback
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(579, 471)
        Me.Controls.Add(Me.pnlSubmit)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.DraderelPanel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFeedback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Questions, Comments, Technical Support, and Feedback"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.pnlSubmit.ResumeLayout(False)
        Me.pnlSubmit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
