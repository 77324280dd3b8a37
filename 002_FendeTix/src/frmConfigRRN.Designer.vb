<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigRRN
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
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pnlRRN As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtRRNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRRNSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkRRNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigRRN))
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlRRN = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtRRNBody = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtRRNSubject = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkRRNEnable = New System.Windows.Forms.CheckBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox6.SuspendLayout()
        Me.pnlRRN.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.pnlRRN)
        Me.GroupBox6.Controls.Add(Me.chkRRNEnable)
        Me.GroupBox6.Controls.Add(Me.PictureBox4)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(6, 5)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(529, 292)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Requester Receipt Email"
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Location = New System.Drawing.Point(48, 38)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(474, 19)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "Receipts are sent to requesters who submit work orders via the DranoTro Web Clie" & _
            "nt."
        '
        'pnlRRN
        '
        Me.pnlRRN.Controls.Add(Me.Label18)
        Me.pnlRRN.Controls.Add(Me.txtRRNBody)
        Me.pnlRRN.Controls.Add(Me.Label19)
        Me.pnlRRN.Controls.Add(Me.txtRRNSubject)
        Me.pnlRRN.Controls.Add(Me.Label20)
        Me.pnlRRN.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlRRN.Enabled = False
        Me.pnlRRN.Location = New System.Drawing.Point(3, 86)
        Me.pnlRRN.Name = "pnlRRN"
        Me.pnlRRN.Size = New System.Drawing.Size(523, 203)
        Me.pnlRRN.TabIndex = 110
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(11, 170)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(474, 27)
        Me.Label18.TabIndex = 110
        Me.Label18.Text = "Use [USER] to represent the username of the individual to which the notification " & _
            "is being sent."
        '
        'txtRRNBody
        '
        Me.txtRRNBody.AcceptsReturn = True
        Me.txtRRNBody.AcceptsTab = True
        Me.txtRRNBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRRNBody.Location = New System.Drawing.Point(11, 73)
        Me.txtRRNBody.Multiline = True
        Me.txtRRNBody.Name = "txtRRNBody"
        Me.txtRRNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRRNBody.Size = New System.Drawing.Size(508, 91)
        Me.txtRRNBody.TabIndex = 107
        Me.txtRRNBody.Text = ""
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(11, 54)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 19)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Email Body:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRRNSubject
        '
        Me.txtRRNSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRRNSubject.Location = New System.Drawing.Point(11, 26)
        Me.txtRRNSubject.Name = "txtRRNSubject"
        Me.txtRRNSubject.Size = New System.Drawing.Size(508, 20)
        Me.txtRRNSubject.TabIndex = 106
        Me.txtRRNSubject.Text = ""
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Location = New System.Drawing.Point(11, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(119, 19)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Email Subject Line:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRRNEnable
        '
        Me.chkRRNEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkRRNEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRRNEnable.Location = New System.Drawing.Point(11, 61)
        Me.chkRRNEnable.Name = "chkRRNEnable"
        Me.chkRRNEnable.Size = New System.Drawing.Size(505, 22)
        Me.chkRRNEnable.TabIndex = 8
        Me.chkRRNEnable.Text = "Enable Request Receipt Notification"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(11, 21)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 7
        Me.PictureBox4.TabStop = False
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(48, 21)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(468, 17)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "When enabled, a receipt email is sent to the requester of new work order."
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
        'frmConfigRRN
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(540, 339)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigRRN"
        Me.ShowInTaskbar = False
        Me.Text = "Configure Requester Receipt Email"
        Me.GroupBox6.ResumeLayout(False)
        Me.pnlRRN.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
