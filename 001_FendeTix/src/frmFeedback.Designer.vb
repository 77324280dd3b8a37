Partial Class frmFeedback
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmFeedback))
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
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator1.TabIndex = 289
        '
        'lstType
        '
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Questions or Comments", "Request for New Feature", "Problem With Software"})
        Me.lstType.Location = New System.Drawing.Point(83, 39)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(301, 21)
        Me.lstType.TabIndex = 500
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 17)
        Me.Label2.TabIndex = 291
        Me.Label2.Text = "Summary:"
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(87, 143)
        Me.txtSummary.MaxLength = 255
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(301, 20)
        Me.txtSummary.TabIndex = 502
        Me.txtSummary.Text = ""
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(87, 178)
        Me.txtDescription.MaxLength = 1000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(301, 106)
        Me.txtDescription.TabIndex = 503
        Me.txtDescription.Text = ""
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
        Me.lstOperatingSystem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOperatingSystem.Items.AddRange(New Object() {"Microsoft Windows Server 2003", "Microsoft Windows XP", "Microsoft Windows 2000", "Microsoft Windows Me", "Microsoft Windows 98", "Microsoft Windows 95", "Other"})
        Me.lstOperatingSystem.Location = New System.Drawing.Point(83, 72)
        Me.lstOperatingSystem.Name = "lstOperatingSystem"
        Me.lstOperatingSystem.Size = New System.Drawing.Size(301, 21)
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
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 112)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Summary and Description"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator2.TabIndex = 298
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(11, 299)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Contact Information"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(380, 16)
        Me.CtrlTextSeparator3.TabIndex = 299
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(87, 330)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(301, 20)
        Me.txtEmail.TabIndex = 504
        Me.txtEmail.Text = ""
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(11, 328)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 17)
        Me.Label4.TabIndex = 300
        Me.Label4.Text = "Email:"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.Controls.Add(Me.btnSubmit)
        Me.DraderelPanel1.Controls.Add(Me.btnCancel)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel1.Location = New System.Drawing.Point(403, 47)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.MoneyGreen
        Me.DraderelPanel1.Size = New System.Drawing.Size(99, 366)
        Me.DraderelPanel1.TabIndex = 303
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.VistaSilver
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 366)
        Me.DraderelPanel2.TabIndex = 506
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel4)
        Me.DraderelPanel3.Controls.Add(Me.lblheader)
        Me.DraderelPanel3.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.VistaSilver
        Me.DraderelPanel3.Size = New System.Drawing.Size(502, 47)
        Me.DraderelPanel3.TabIndex = 304
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 46)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.Black2
        Me.DraderelPanel4.Size = New System.Drawing.Size(502, 1)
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
        Me.pnlSubmit.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkLamb
        Me.pnlSubmit.Size = New System.Drawing.Size(403, 366)
        Me.pnlSubmit.TabIndex = 305
        '
        'progWait
        '
        Me.progWait.CurrentlyEnabled = True
        Me.progWait.CurrentStep = 9
        Me.progWait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progWait.Location = New System.Drawing.Point(0, 0)
        Me.progWait.Name = "progWait"
        Me.progWait.Size = New System.Drawing.Size(403, 366)
        Me.progWait.TabIndex = 505
        Me.progWait.Visible = False
        '
        'frmFeedback
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(502, 413)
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
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.pnlSubmit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
