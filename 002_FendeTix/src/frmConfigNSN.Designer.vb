Partial Public Class frmConfigNSN
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlNSN As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtNSNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNSNSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnNSNContact As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkNSNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigNSN))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.pnlNSN = New System.Windows.Forms.Panel
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtNSNBody = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNSNSubject = New System.Windows.Forms.TextBox
        Me.btnNSNContact = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkNSNEnable = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox3.SuspendLayout()
        Me.pnlNSN.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.pnlNSN)
        Me.GroupBox3.Controls.Add(Me.chkNSNEnable)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(528, 292)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "New Submission Notification"
        '
        'pnlNSN
        '
        Me.pnlNSN.Controls.Add(Me.Label13)
        Me.pnlNSN.Controls.Add(Me.txtNSNBody)
        Me.pnlNSN.Controls.Add(Me.Label8)
        Me.pnlNSN.Controls.Add(Me.txtNSNSubject)
        Me.pnlNSN.Controls.Add(Me.btnNSNContact)
        Me.pnlNSN.Controls.Add(Me.Label9)
        Me.pnlNSN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlNSN.Enabled = False
        Me.pnlNSN.Location = New System.Drawing.Point(3, 86)
        Me.pnlNSN.Name = "pnlNSN"
        Me.pnlNSN.Size = New System.Drawing.Size(522, 203)
        Me.pnlNSN.TabIndex = 110
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(164, 170)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(320, 27)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = "Use [ADMINISTRATOR], [SUBMISSIONTOTAL] and [INCOMING] to represent their respecti" & _
            "ve values."
        '
        'txtNSNBody
        '
        Me.txtNSNBody.AcceptsReturn = True
        Me.txtNSNBody.AcceptsTab = True
        Me.txtNSNBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNSNBody.Location = New System.Drawing.Point(11, 73)
        Me.txtNSNBody.Multiline = True
        Me.txtNSNBody.Name = "txtNSNBody"
        Me.txtNSNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNSNBody.Size = New System.Drawing.Size(507, 91)
        Me.txtNSNBody.TabIndex = 107
        Me.txtNSNBody.Text = ""
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(11, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 19)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Email Body:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNSNSubject
        '
        Me.txtNSNSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNSNSubject.Location = New System.Drawing.Point(11, 26)
        Me.txtNSNSubject.Name = "txtNSNSubject"
        Me.txtNSNSubject.Size = New System.Drawing.Size(507, 20)
        Me.txtNSNSubject.TabIndex = 106
        Me.txtNSNSubject.Text = ""
        '
        'btnNSNContact
        '
        Me.btnNSNContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNSNContact.Location = New System.Drawing.Point(11, 172)
        Me.btnNSNContact.Name = "btnNSNContact"
        Me.btnNSNContact.Size = New System.Drawing.Size(120, 23)
        Me.btnNSNContact.TabIndex = 108
        Me.btnNSNContact.Text = "Select Users to Email"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(11, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 19)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "Email Subject Line:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNSNEnable
        '
        Me.chkNSNEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkNSNEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNSNEnable.Location = New System.Drawing.Point(11, 61)
        Me.chkNSNEnable.Name = "chkNSNEnable"
        Me.chkNSNEnable.Size = New System.Drawing.Size(504, 22)
        Me.chkNSNEnable.TabIndex = 8
        Me.chkNSNEnable.Text = "Enable New Submission Notification"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(51, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(464, 33)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "When enabled, an email is sent to selected users, notifying them of when a new wo" & _
            "rk order has been submitted via the Web Client."
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(460, 306)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(378, 306)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        '
        'frmConfigNSN
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(540, 339)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigNSN"
        Me.ShowInTaskbar = False
        Me.Text = "Configure New Submission Notification"
        Me.GroupBox3.ResumeLayout(False)
        Me.pnlNSN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
