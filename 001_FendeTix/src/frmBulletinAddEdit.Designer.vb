<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBulletinAddEdit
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MagnoPanel2 = New MagnoPanel
        Me.pnlStat = New System.Windows.Forms.Panel
        Me.lblStat = New System.Windows.Forms.Label
        Me.txtPosted = New System.Windows.Forms.DateTimePicker
        Me.chkNotify = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtExpires = New System.Windows.Forms.DateTimePicker
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSummary = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.txtUsers = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New ctrlTextSeparator
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.MagnoPanel1 = New MagnoPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.CtrlSeparator_Standard2 = New ctrlSeparator
        Me.CtrlSeparator_Standard1 = New ctrlSeparator
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.MagnoPanel2.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.MagnoPanel2.Controls.Add(Me.pnlStat)
        Me.MagnoPanel2.Controls.Add(Me.txtPosted)
        Me.MagnoPanel2.Controls.Add(Me.chkNotify)
        Me.MagnoPanel2.Controls.Add(Me.Label4)
        Me.MagnoPanel2.Controls.Add(Me.txtExpires)
        Me.MagnoPanel2.Controls.Add(Me.txtDescription)
        Me.MagnoPanel2.Controls.Add(Me.Label3)
        Me.MagnoPanel2.Controls.Add(Me.txtSummary)
        Me.MagnoPanel2.Controls.Add(Me.Label2)
        Me.MagnoPanel2.Controls.Add(Me.btnSelect)
        Me.MagnoPanel2.Controls.Add(Me.txtUsers)
        Me.MagnoPanel2.Controls.Add(Me.Label1)
        Me.MagnoPanel2.Controls.Add(Me.CtrlTextSeparator2)
        Me.MagnoPanel2.Controls.Add(Me.CtrlTextSeparator1)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel1)
        Me.MagnoPanel2.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.Label5)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.White
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(452, 393)
        Me.MagnoPanel2.TabIndex = 7
        '
        'pnlStat
        '
        Me.pnlStat.Controls.Add(Me.lblStat)
        Me.pnlStat.Location = New System.Drawing.Point(5, 40)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(436, 294)
        Me.pnlStat.TabIndex = 22
        Me.pnlStat.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Location = New System.Drawing.Point(71, 104)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(294, 87)
        Me.lblStat.TabIndex = 3
        Me.lblStat.Text = "Retrieving item..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPosted
        '
        Me.txtPosted.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtPosted.Location = New System.Drawing.Point(82, 193)
        Me.txtPosted.Name = "txtPosted"
        Me.txtPosted.Size = New System.Drawing.Size(359, 20)
        Me.txtPosted.TabIndex = 25
        Me.txtPosted.Value = New Date(2004, 4, 8, 4, 26, 43, 489)
        '
        'chkNotify
        '
        Me.chkNotify.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotify.Location = New System.Drawing.Point(11, 297)
        Me.chkNotify.Name = "chkNotify"
        Me.chkNotify.Size = New System.Drawing.Size(387, 24)
        Me.chkNotify.TabIndex = 21
        Me.chkNotify.Text = "Notify users of this bulletin via email."
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(11, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 19)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Expires On:"
        '
        'txtExpires
        '
        Me.txtExpires.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtExpires.Location = New System.Drawing.Point(82, 165)
        Me.txtExpires.Name = "txtExpires"
        Me.txtExpires.Size = New System.Drawing.Size(359, 20)
        Me.txtExpires.TabIndex = 19
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtDescription.Location = New System.Drawing.Point(82, 94)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(359, 64)
        Me.txtDescription.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 19)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Description:"
        '
        'txtSummary
        '
        Me.txtSummary.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtSummary.Location = New System.Drawing.Point(82, 67)
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(359, 20)
        Me.txtSummary.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 19)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Summary:"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Location = New System.Drawing.Point(366, 267)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(75, 23)
        Me.btnSelect.TabIndex = 14
        Me.btnSelect.Text = "&Select"
        '
        'txtUsers
        '
        Me.txtUsers.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.txtUsers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUsers.Location = New System.Drawing.Point(11, 268)
        Me.txtUsers.Name = "txtUsers"
        Me.txtUsers.ReadOnly = True
        Me.txtUsers.Size = New System.Drawing.Size(347, 21)
        Me.txtUsers.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(11, 245)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(482, 21)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Specify the user(s) to which this bulletin applies."
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 223)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Advanced"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(438, 16)
        Me.CtrlTextSeparator2.TabIndex = 11
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 44)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(438, 16)
        Me.CtrlTextSeparator1.TabIndex = 10
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(162, 207, 253)
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.CtrlSeparator_Standard2)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Blue
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(452, 35)
        Me.MagnoPanel1.TabIndex = 9
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(358, 23)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "Add/Edit Bulletins"
        '
        'CtrlSeparator_Standard2
        '
        Me.CtrlSeparator_Standard2.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CtrlSeparator_Standard2.BackColor = System.Drawing.Color.FromArgb(162, 207, 253)
        Me.CtrlSeparator_Standard2.Location = New System.Drawing.Point(-9, 27)
        Me.CtrlSeparator_Standard2.Name = "CtrlSeparator_Standard2"
        Me.CtrlSeparator_Standard2.Size = New System.Drawing.Size(491, 14)
        Me.CtrlSeparator_Standard2.TabIndex = 11
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-18, 336)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(491, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(284, 355)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(366, 355)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(250, 250, 250)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(11, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 19)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Posted For:"
        '
        'frmBulletinAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(452, 393)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBulletinAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmBulletinAddEdit"
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel2.PerformLayout()
        Me.pnlStat.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents chkNotify As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtExpires As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSummary As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents txtUsers As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_Standard2 As ctrlSeparator
    Friend WithEvents CtrlSeparator_Standard1 As ctrlSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPosted As System.Windows.Forms.DateTimePicker
End Class
