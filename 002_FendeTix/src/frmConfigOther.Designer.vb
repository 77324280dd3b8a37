<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigOther
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbMain As System.Windows.Forms.TabControl
    Friend WithEvents tbFollowUp As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkFollowUp As System.Windows.Forms.CheckBox
    Friend WithEvents pnlFollowUp As System.Windows.Forms.Panel
    Friend WithEvents btnFollowUpCustomize As System.Windows.Forms.Button
    Friend WithEvents txtFollowUp As System.Windows.Forms.TextBox
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigOther))
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.tbMain = New System.Windows.Forms.TabControl
		Me.tbFollowUp = New System.Windows.Forms.TabPage
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.pnlFollowUp = New System.Windows.Forms.Panel
		Me.btnFollowUpCustomize = New System.Windows.Forms.Button
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.txtFollowUp = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.chkFollowUp = New System.Windows.Forms.CheckBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.DraderelPanel1 = New FendeTix.DraderelPanel
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.tbMain.SuspendLayout()
		Me.tbFollowUp.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.pnlFollowUp.SuspendLayout()
		Me.DraderelPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'btnOK
		'
		Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOK.Location = New System.Drawing.Point(227, 379)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.TabIndex = 12
		Me.btnOK.Text = "&OK"
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(307, 379)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.TabIndex = 11
		Me.btnCancel.Text = "&Cancel"
		'
		'tbMain
		'
		Me.tbMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.tbMain.Controls.Add(Me.tbFollowUp)
		Me.tbMain.Location = New System.Drawing.Point(5, 5)
		Me.tbMain.Name = "tbMain"
		Me.tbMain.SelectedIndex = 0
		Me.tbMain.Size = New System.Drawing.Size(377, 367)
		Me.tbMain.TabIndex = 15
		'
		'tbFollowUp
		'
		Me.tbFollowUp.Controls.Add(Me.DraderelPanel1)
		Me.tbFollowUp.Location = New System.Drawing.Point(4, 22)
		Me.tbFollowUp.Name = "tbFollowUp"
		Me.tbFollowUp.Size = New System.Drawing.Size(369, 341)
		Me.tbFollowUp.TabIndex = 5
		Me.tbFollowUp.Text = "Follow-up"
		'
		'GroupBox6
		'
		Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox6.Controls.Add(Me.PictureBox1)
		Me.GroupBox6.Controls.Add(Me.Label17)
		Me.GroupBox6.Controls.Add(Me.pnlFollowUp)
		Me.GroupBox6.Controls.Add(Me.chkFollowUp)
		Me.GroupBox6.Controls.Add(Me.Label15)
		Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.GroupBox6.Location = New System.Drawing.Point(6, 7)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(356, 267)
		Me.GroupBox6.TabIndex = 11
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Follow-up System"
		'
		'Label17
		'
		Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label17.Location = New System.Drawing.Point(12, 71)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(335, 33)
		Me.Label17.TabIndex = 3
		Me.Label17.Text = "When a follow-up is dispatched, it's listed in the follow-up items for future ref" & _
			"erence"
		'
		'pnlFollowUp
		'
		Me.pnlFollowUp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.pnlFollowUp.Controls.Add(Me.btnFollowUpCustomize)
		Me.pnlFollowUp.Controls.Add(Me.Label18)
		Me.pnlFollowUp.Controls.Add(Me.Label16)
		Me.pnlFollowUp.Controls.Add(Me.txtFollowUp)
		Me.pnlFollowUp.Controls.Add(Me.Label14)
		Me.pnlFollowUp.Enabled = False
		Me.pnlFollowUp.Location = New System.Drawing.Point(2, 150)
		Me.pnlFollowUp.Name = "pnlFollowUp"
		Me.pnlFollowUp.Size = New System.Drawing.Size(353, 114)
		Me.pnlFollowUp.TabIndex = 2
		'
		'btnFollowUpCustomize
		'
		Me.btnFollowUpCustomize.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnFollowUpCustomize.Location = New System.Drawing.Point(267, 77)
		Me.btnFollowUpCustomize.Name = "btnFollowUpCustomize"
		Me.btnFollowUpCustomize.TabIndex = 4
		Me.btnFollowUpCustomize.Text = "C&ustomize"
		'
		'Label18
		'
		Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label18.Location = New System.Drawing.Point(9, 54)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(232, 32)
		Me.Label18.TabIndex = 3
		Me.Label18.Text = "To customize the Follow-up notification, click Customize."
		'
		'Label16
		'
		Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label16.Location = New System.Drawing.Point(306, 17)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(41, 14)
		Me.Label16.TabIndex = 2
		Me.Label16.Text = "days"
		'
		'txtFollowUp
		'
		Me.txtFollowUp.Location = New System.Drawing.Point(267, 14)
		Me.txtFollowUp.Name = "txtFollowUp"
		Me.txtFollowUp.Size = New System.Drawing.Size(33, 20)
		Me.txtFollowUp.TabIndex = 1
		Me.txtFollowUp.Text = "3"
		'
		'Label14
		'
		Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label14.Location = New System.Drawing.Point(9, 7)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(256, 32)
		Me.Label14.TabIndex = 0
		Me.Label14.Text = "Specify the number of days after a work order is completed to dispatch the follow" & _
			"-up message:"
		'
		'chkFollowUp
		'
		Me.chkFollowUp.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkFollowUp.Location = New System.Drawing.Point(12, 121)
		Me.chkFollowUp.Name = "chkFollowUp"
		Me.chkFollowUp.Size = New System.Drawing.Size(340, 24)
		Me.chkFollowUp.TabIndex = 1
		Me.chkFollowUp.Text = "Enable the Automated Follow-up System"
		'
		'Label15
		'
		Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label15.Location = New System.Drawing.Point(53, 18)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(296, 44)
		Me.Label15.TabIndex = 0
		Me.Label15.Text = "Follow-up emails allow you to ensure customer satisfaction.  The DranoTro System" & _
			" can be used to dispatch and track follow-up emails."
		'
		'DraderelPanel1
		'
		Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(246, Byte), Integer))
		Me.DraderelPanel1.Controls.Add(Me.GroupBox6)
		Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
		Me.DraderelPanel1.Name = "DraderelPanel1"
		Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.OfficeXP10
		Me.DraderelPanel1.Size = New System.Drawing.Size(369, 341)
		Me.DraderelPanel1.TabIndex = 12
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(12, 24)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
		Me.PictureBox1.TabIndex = 4
		Me.PictureBox1.TabStop = False
		'
		'frmConfigOther
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(388, 411)
		Me.Controls.Add(Me.tbMain)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnCancel)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmConfigOther"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Configure Follow-up System"
		Me.tbMain.ResumeLayout(False)
		Me.tbFollowUp.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.pnlFollowUp.ResumeLayout(False)
		Me.DraderelPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
