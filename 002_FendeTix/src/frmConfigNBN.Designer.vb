<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigNBN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlNBN As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtNBNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtNBNSummary As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkNBNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigNBN))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.pnlNBN = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtNBNBody = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtNBNSummary = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkNBNEnable = New System.Windows.Forms.CheckBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox5.SuspendLayout()
        Me.pnlNBN.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.pnlNBN)
        Me.GroupBox5.Controls.Add(Me.chkNBNEnable)
        Me.GroupBox5.Controls.Add(Me.PictureBox3)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(528, 292)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "New Bulletin Notification"
        '
        'pnlNBN
        '
        Me.pnlNBN.Controls.Add(Me.Label14)
        Me.pnlNBN.Controls.Add(Me.txtNBNBody)
        Me.pnlNBN.Controls.Add(Me.Label15)
        Me.pnlNBN.Controls.Add(Me.txtNBNSummary)
        Me.pnlNBN.Controls.Add(Me.Label16)
        Me.pnlNBN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNBN.Enabled = False
        Me.pnlNBN.Location = New System.Drawing.Point(3, 86)
        Me.pnlNBN.Name = "pnlNBN"
        Me.pnlNBN.Size = New System.Drawing.Size(522, 203)
        Me.pnlNBN.TabIndex = 110
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(11, 170)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(474, 27)
        Me.Label14.TabIndex = 110
        Me.Label14.Text = "Use [USER] to represent the username of the individual to which the notification i" & _
            "s being sent."
        '
        'txtNBNBody
        '
        Me.txtNBNBody.AcceptsReturn = True
        Me.txtNBNBody.AcceptsTab = True
        Me.txtNBNBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNBNBody.Location = New System.Drawing.Point(11, 73)
        Me.txtNBNBody.Multiline = True
        Me.txtNBNBody.Name = "txtNBNBody"
        Me.txtNBNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNBNBody.Size = New System.Drawing.Size(507, 91)
        Me.txtNBNBody.TabIndex = 107
        Me.txtNBNBody.Text = ""
        '
        'Label15
        '
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(11, 54)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(81, 19)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "Email Body:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNBNSummary
        '
        Me.txtNBNSummary.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNBNSummary.Location = New System.Drawing.Point(11, 26)
        Me.txtNBNSummary.Name = "txtNBNSummary"
        Me.txtNBNSummary.Size = New System.Drawing.Size(507, 20)
        Me.txtNBNSummary.TabIndex = 106
        Me.txtNBNSummary.Text = ""
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(11, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(119, 19)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "Email Subject Line:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNBNEnable
        '
        Me.chkNBNEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNBNEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNBNEnable.Location = New System.Drawing.Point(11, 61)
        Me.chkNBNEnable.Name = "chkNBNEnable"
        Me.chkNBNEnable.Size = New System.Drawing.Size(504, 22)
        Me.chkNBNEnable.TabIndex = 8
        Me.chkNBNEnable.Text = "Enable New Bulletin Notification"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(11, 21)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(51, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(464, 33)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "When enabled, an email is sent to users, notifying them of when they have been as" & _
            "signed a new bulletin."
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(460, 306)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(378, 306)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "&OK"
        '
        'frmConfigNBN
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(540, 339)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigNBN"
        Me.ShowInTaskbar = False
        Me.Text = "Configure New Bulletin Notification"
        Me.GroupBox5.ResumeLayout(False)
        Me.pnlNBN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
