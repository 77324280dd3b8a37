Partial Public Class frmConfigOWN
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
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkOWNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pnlOWN As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOWNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtOWNSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnOWNContacts As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigOWN))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkOWNEnable = New System.Windows.Forms.CheckBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.pnlOWN = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtOWNBody = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtOWNSubject = New System.Windows.Forms.TextBox
        Me.btnOWNContacts = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        Me.pnlOWN.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.chkOWNEnable)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.pnlOWN)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(529, 292)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Overdue Work Order Notification"
        '
        'chkOWNEnable
        '
        Me.chkOWNEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkOWNEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOWNEnable.Location = New System.Drawing.Point(11, 61)
        Me.chkOWNEnable.Name = "chkOWNEnable"
        Me.chkOWNEnable.Size = New System.Drawing.Size(506, 22)
        Me.chkOWNEnable.TabIndex = 8
        Me.chkOWNEnable.Text = "Enable Overdue Work Order Notification"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(11, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(51, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(465, 34)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "When enabled, an email is sent to selected users, notifying them of any recent ov" & _
            "erdue work orders."
        '
        'pnlOWN
        '
        Me.pnlOWN.Controls.Add(Me.Label12)
        Me.pnlOWN.Controls.Add(Me.txtOWNBody)
        Me.pnlOWN.Controls.Add(Me.Label3)
        Me.pnlOWN.Controls.Add(Me.txtOWNSubject)
        Me.pnlOWN.Controls.Add(Me.btnOWNContacts)
        Me.pnlOWN.Controls.Add(Me.Label5)
        Me.pnlOWN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlOWN.Enabled = False
        Me.pnlOWN.Location = New System.Drawing.Point(3, 86)
        Me.pnlOWN.Name = "pnlOWN"
        Me.pnlOWN.Size = New System.Drawing.Size(523, 203)
        Me.pnlOWN.TabIndex = 109
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(164, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(320, 27)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "Use [USER],  [OVERDUETOTAL], and [OVERDUE] to represent their respective values."
        '
        'txtOWNBody
        '
        Me.txtOWNBody.AcceptsReturn = True
        Me.txtOWNBody.AcceptsTab = True
        Me.txtOWNBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOWNBody.Location = New System.Drawing.Point(11, 73)
        Me.txtOWNBody.Multiline = True
        Me.txtOWNBody.Name = "txtOWNBody"
        Me.txtOWNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOWNBody.Size = New System.Drawing.Size(508, 91)
        Me.txtOWNBody.TabIndex = 107
        Me.txtOWNBody.Text = ""
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 19)
        Me.Label3.TabIndex = 105
        Me.Label3.Text = "Email Body:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOWNSubject
        '
        Me.txtOWNSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOWNSubject.Location = New System.Drawing.Point(11, 26)
        Me.txtOWNSubject.Name = "txtOWNSubject"
        Me.txtOWNSubject.Size = New System.Drawing.Size(508, 20)
        Me.txtOWNSubject.TabIndex = 106
        Me.txtOWNSubject.Text = ""
        '
        'btnOWNContacts
        '
        Me.btnOWNContacts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOWNContacts.Location = New System.Drawing.Point(11, 172)
        Me.btnOWNContacts.Name = "btnOWNContacts"
        Me.btnOWNContacts.Size = New System.Drawing.Size(120, 23)
        Me.btnOWNContacts.TabIndex = 108
        Me.btnOWNContacts.Text = "Select Users to Email"
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(11, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 19)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Email Subject Line:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(378, 306)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(460, 306)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'frmConfigOWN
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(540, 339)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigOWN"
        Me.ShowInTaskbar = False
        Me.Text = "Configure Overdue Work Order Notification"
        Me.GroupBox4.ResumeLayout(False)
        Me.pnlOWN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
