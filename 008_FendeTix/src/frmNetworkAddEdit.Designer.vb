<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetworkAddEdit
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents txtNetworkTitle As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtIpFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtIpTo As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtNetworkPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkNetworkKeepUpdated As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmNetworkAddEdit))
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.txtNetworkTitle = New System.Windows.Forms.TextBox
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.chkNetworkKeepUpdated = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNetworkPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNetworkUsername = New System.Windows.Forms.TextBox
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtIpTo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtIpFrom = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(13, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(425, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Give this network a brief description:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'txtNetworkTitle
        '
        Me.txtNetworkTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetworkTitle.Location = New System.Drawing.Point(13, 114)
        Me.txtNetworkTitle.Name = "txtNetworkTitle"
        Me.txtNetworkTitle.Size = New System.Drawing.Size(425, 20)
        Me.txtNetworkTitle.TabIndex = 0
        Me.txtNetworkTitle.Text = ""
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.CtrlTextSeparator4)
        Me.MagnoPanel1.Controls.Add(Me.chkNetworkKeepUpdated)
        Me.MagnoPanel1.Controls.Add(Me.Label10)
        Me.MagnoPanel1.Controls.Add(Me.txtNetworkPassword)
        Me.MagnoPanel1.Controls.Add(Me.Label9)
        Me.MagnoPanel1.Controls.Add(Me.txtNetworkUsername)
        Me.MagnoPanel1.Controls.Add(Me.CtrlTextSeparator3)
        Me.MagnoPanel1.Controls.Add(Me.Label7)
        Me.MagnoPanel1.Controls.Add(Me.Label6)
        Me.MagnoPanel1.Controls.Add(Me.txtIpTo)
        Me.MagnoPanel1.Controls.Add(Me.Label5)
        Me.MagnoPanel1.Controls.Add(Me.txtIpFrom)
        Me.MagnoPanel1.Controls.Add(Me.Label4)
        Me.MagnoPanel1.Controls.Add(Me.Label3)
        Me.MagnoPanel1.Controls.Add(Me.CtrlTextSeparator2)
        Me.MagnoPanel1.Controls.Add(Me.CtrlTextSeparator1)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.Label2)
        Me.MagnoPanel1.Controls.Add(Me.txtNetworkTitle)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Controls.Add(Me.Label8)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.PANEL_BODY
        Me.MagnoPanel1.Size = New System.Drawing.Size(557, 544)
        Me.MagnoPanel1.TabIndex = 4
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(13, 465)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "4. Keep Updated"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(425, 16)
        Me.CtrlTextSeparator4.TabIndex = 22
        '
        'chkNetworkKeepUpdated
        '
        Me.chkNetworkKeepUpdated.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNetworkKeepUpdated.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNetworkKeepUpdated.Location = New System.Drawing.Point(13, 490)
        Me.chkNetworkKeepUpdated.Name = "chkNetworkKeepUpdated"
        Me.chkNetworkKeepUpdated.Size = New System.Drawing.Size(425, 31)
        Me.chkNetworkKeepUpdated.TabIndex = 5
        Me.chkNetworkKeepUpdated.Text = "Keep audited workstations up to date by regularly monitoring each workstation.  (T" & _
            "his setting can be changed on an individual basis at a later time.)"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(13, 402)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(226, 17)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Password:"
        '
        'txtNetworkPassword
        '
        Me.txtNetworkPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetworkPassword.Location = New System.Drawing.Point(13, 422)
        Me.txtNetworkPassword.Name = "txtNetworkPassword"
        Me.txtNetworkPassword.PasswordChar = Microsoft.VisualBasic.ChrW(42)
        Me.txtNetworkPassword.Size = New System.Drawing.Size(226, 20)
        Me.txtNetworkPassword.TabIndex = 4
        Me.txtNetworkPassword.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(13, 353)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(226, 17)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Username:"
        '
        'txtNetworkUsername
        '
        Me.txtNetworkUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetworkUsername.Location = New System.Drawing.Point(13, 373)
        Me.txtNetworkUsername.Name = "txtNetworkUsername"
        Me.txtNetworkUsername.Size = New System.Drawing.Size(226, 20)
        Me.txtNetworkUsername.TabIndex = 3
        Me.txtNetworkUsername.Text = ""
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(13, 281)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "3. Credentials"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(425, 16)
        Me.CtrlTextSeparator3.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(247, 246)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 15)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "(e.g.: 192.168.0.254)"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(53, 246)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "(e.g.: 192.168.0.2)"
        '
        'txtIpTo
        '
        Me.txtIpTo.Location = New System.Drawing.Point(247, 221)
        Me.txtIpTo.Name = "txtIpTo"
        Me.txtIpTo.Size = New System.Drawing.Size(148, 20)
        Me.txtIpTo.TabIndex = 2
        Me.txtIpTo.Text = ""
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(218, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 15)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "to:"
        '
        'txtIpFrom
        '
        Me.txtIpFrom.Location = New System.Drawing.Point(53, 221)
        Me.txtIpFrom.Name = "txtIpFrom"
        Me.txtIpFrom.Size = New System.Drawing.Size(148, 20)
        Me.txtIpFrom.TabIndex = 1
        Me.txtIpFrom.Text = ""
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(14, 224)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "From:"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(13, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(425, 28)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Specify a range of IPs to scan, such as 192.168.0.2 to 192.168.0.254.  The NWA pl" & _
            "ugin will scan this range for any workstations."
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(13, 152)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "2. IP Range"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(425, 16)
        Me.CtrlTextSeparator2.TabIndex = 6
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(13, 66)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "1. General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(425, 16)
        Me.CtrlTextSeparator1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(56, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(393, 56)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Creating a network helps to automate the auditing process.  The Network && Worksta" & _
            "tion Audit plugin will scan all computers found within this network and collect " & _
            "system information."
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(13, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(425, 39)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "The NWA plugin utilizes WMI to audit workstations remotely.  As a result, you will" & _
            " need to specify the credentials of a user account which has access to the WMI s" & _
            "ervice on the machines within this network."
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel2.Location = New System.Drawing.Point(460, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.SIDEBAR_FLOATING
        Me.MagnoPanel2.Size = New System.Drawing.Size(97, 544)
        Me.MagnoPanel2.TabIndex = 5
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(11, 45)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.SIDEBAR_HEADER
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 544)
        Me.MagnoPanel3.TabIndex = 0
        '
        'frmNetworkAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(557, 544)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNetworkAddEdit"
        Me.ShowInTaskbar = False
        Me.Text = "Add/Edit Network"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
