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

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents MagnoUpDown As MagnoUp
    Friend WithEvents txtSyncRate As System.Windows.Forms.TextBox
    Friend WithEvents MagnoLabel4 As MagnoLabel
    Friend WithEvents MagnoLabel3 As MagnoLabel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.MagnoUpDown = New MagnoUp
        Me.txtSyncRate = New System.Windows.Forms.TextBox
        Me.MagnoLabel4 = New MagnoLabel
        Me.MagnoLabel3 = New MagnoLabel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.MagnoPanel1 = New MagnoPanel
        Me.GroupBox3.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.MagnoUpDown)
        Me.GroupBox3.Controls.Add(Me.txtSyncRate)
        Me.GroupBox3.Controls.Add(Me.MagnoLabel4)
        Me.GroupBox3.Controls.Add(Me.MagnoLabel3)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(8, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(314, 75)
        Me.GroupBox3.TabIndex = 455
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Monitor Rate"
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(201, 46)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 15)
        Me.Label27.TabIndex = 444
        Me.Label27.Text = "minutes(s)."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MagnoUpDown
        '
        Me.MagnoUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoUpDown.Location = New System.Drawing.Point(177, 47)
        Me.MagnoUpDown.Name = "MagnoUpDown"
        Me.MagnoUpDown.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUpDown.TabIndex = 442
        '
        'txtSyncRate
        '
        Me.txtSyncRate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSyncRate.Location = New System.Drawing.Point(143, 43)
        Me.txtSyncRate.Multiline = True
        Me.txtSyncRate.Name = "txtSyncRate"
        Me.txtSyncRate.ReadOnly = True
        Me.txtSyncRate.Size = New System.Drawing.Size(52, 21)
        Me.txtSyncRate.TabIndex = 443
        '
        'MagnoLabel4
        '
        Me.MagnoLabel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoLabel4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel4.Location = New System.Drawing.Point(12, 46)
        Me.MagnoLabel4.Name = "MagnoLabel4"
        Me.MagnoLabel4.PanelColorMode = CType(13, TheMagnoPanelColor)
        Me.MagnoLabel4.Size = New System.Drawing.Size(125, 15)
        Me.MagnoLabel4.TabIndex = 441
        Me.MagnoLabel4.Text = "Monitor accounts every:"
        '
        'MagnoLabel3
        '
        Me.MagnoLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel3.Location = New System.Drawing.Point(12, 18)
        Me.MagnoLabel3.Name = "MagnoLabel3"
        Me.MagnoLabel3.PanelColorMode = CType(13, TheMagnoPanelColor)
        Me.MagnoLabel3.Size = New System.Drawing.Size(289, 18)
        Me.MagnoLabel3.TabIndex = 440
        Me.MagnoLabel3.Text = "Specify the monitor interval rate."
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(168, 93)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 456
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(247, 93)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 457
        Me.btnCancel.Text = "&Cancel"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.GroupBox3)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = CType(11, TheMagnoPanelColor)
        Me.MagnoPanel1.Size = New System.Drawing.Size(331, 126)
        Me.MagnoPanel1.TabIndex = 458
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(331, 126)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Settings"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
