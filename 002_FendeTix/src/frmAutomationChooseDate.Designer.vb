<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAutomationChooseDate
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
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents lstDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkSpecificDate As System.Windows.Forms.RadioButton
    Friend WithEvents chkTimeFrame As System.Windows.Forms.RadioButton
    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents txtDays As System.Windows.Forms.TextBox
    Friend WithEvents lblOperator As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAutomationChooseDate))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.pnlMain = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDays = New System.Windows.Forms.TextBox
        Me.lblOperator = New System.Windows.Forms.Label
        Me.pnl1 = New System.Windows.Forms.Panel
        Me.lstDate = New System.Windows.Forms.DateTimePicker
        Me.chkSpecificDate = New System.Windows.Forms.RadioButton
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.chkTimeFrame = New System.Windows.Forms.RadioButton
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.pnlMain)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.DockPadding.All = 1
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.LavendarBlueGradient
        Me.MagnoPanel1.Size = New System.Drawing.Size(197, 193)
        Me.MagnoPanel1.TabIndex = 0
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Controls.Add(Me.btnOK)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.txtDays)
        Me.pnlMain.Controls.Add(Me.lblOperator)
        Me.pnlMain.Controls.Add(Me.pnl1)
        Me.pnlMain.Controls.Add(Me.lstDate)
        Me.pnlMain.Controls.Add(Me.chkSpecificDate)
        Me.pnlMain.Controls.Add(Me.PictureBox1)
        Me.pnlMain.Controls.Add(Me.lblDescription)
        Me.pnlMain.Controls.Add(Me.chkTimeFrame)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(1, 1)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.White
        Me.pnlMain.Size = New System.Drawing.Size(195, 191)
        Me.pnlMain.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(123, 155)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(55, 23)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(62, 155)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(55, 23)
        Me.btnOK.TabIndex = 23
        Me.btnOK.Text = "&OK"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(156, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 15)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "days"
        '
        'txtDays
        '
        Me.txtDays.Location = New System.Drawing.Point(115, 69)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(34, 20)
        Me.txtDays.TabIndex = 21
        Me.txtDays.Text = "14"
        '
        'lblOperator
        '
        Me.lblOperator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOperator.Location = New System.Drawing.Point(31, 72)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(75, 15)
        Me.lblOperator.TabIndex = 20
        Me.lblOperator.Text = "[Operator]:"
        '
        'pnl1
        '
        Me.pnl1.Location = New System.Drawing.Point(154, 126)
        Me.pnl1.Name = "pnl1"
        Me.pnl1.Size = New System.Drawing.Size(22, 16)
        Me.pnl1.TabIndex = 19
        '
        'lstDate
        '
        Me.lstDate.Enabled = False
        Me.lstDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.lstDate.Location = New System.Drawing.Point(31, 124)
        Me.lstDate.Name = "lstDate"
        Me.lstDate.Size = New System.Drawing.Size(147, 20)
        Me.lstDate.TabIndex = 18
        '
        'chkSpecificDate
        '
        Me.chkSpecificDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecificDate.Location = New System.Drawing.Point(14, 98)
        Me.chkSpecificDate.Name = "chkSpecificDate"
        Me.chkSpecificDate.Size = New System.Drawing.Size(163, 24)
        Me.chkSpecificDate.TabIndex = 3
        Me.chkSpecificDate.Text = "Specific date"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(52, 10)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(132, 32)
        Me.lblDescription.TabIndex = 1
        Me.lblDescription.Text = "Apply this rule when [Field] [Operator]..."
        '
        'chkTimeFrame
        '
        Me.chkTimeFrame.Checked = True
        Me.chkTimeFrame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTimeFrame.Location = New System.Drawing.Point(14, 47)
        Me.chkTimeFrame.Name = "chkTimeFrame"
        Me.chkTimeFrame.Size = New System.Drawing.Size(163, 24)
        Me.chkTimeFrame.TabIndex = 0
        Me.chkTimeFrame.TabStop = True
        Me.chkTimeFrame.Text = "Time frame"
        '
        'frmAutomationChooseDate
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(197, 193)
        Me.ControlBox = False
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutomationChooseDate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAutomationChooseDate"
        Me.TopMost = True
        Me.MagnoPanel1.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
