<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigATN
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkARNEnable As System.Windows.Forms.CheckBox
    Friend WithEvents pnlARN As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtARNBody As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtARNSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkNotifyTechUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents btnSettings As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigATN))
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.chkARNEnable = New System.Windows.Forms.CheckBox
        Me.pnlARN = New System.Windows.Forms.Panel
        Me.btnSettings = New System.Windows.Forms.Button
        Me.chkNotifyTechUpdate = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtARNBody = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtARNSubject = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlARN.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(50, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(342, 38)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "When enabled, an email is sent to technicians, notifying them of when a work orde" & _
            "r has been assigned to them or updated."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'chkARNEnable
        '
        Me.chkARNEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkARNEnable.Location = New System.Drawing.Point(11, 15)
        Me.chkARNEnable.Name = "chkARNEnable"
        Me.chkARNEnable.Size = New System.Drawing.Size(338, 22)
        Me.chkARNEnable.TabIndex = 6
        Me.chkARNEnable.Text = "Enable Automatic Technician Notification"
        '
        'pnlARN
        '
        Me.pnlARN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlARN.Controls.Add(Me.btnSettings)
        Me.pnlARN.Controls.Add(Me.chkNotifyTechUpdate)
        Me.pnlARN.Controls.Add(Me.Label11)
        Me.pnlARN.Controls.Add(Me.txtARNBody)
        Me.pnlARN.Controls.Add(Me.Label9)
        Me.pnlARN.Controls.Add(Me.txtARNSubject)
        Me.pnlARN.Controls.Add(Me.Label8)
        Me.pnlARN.Enabled = False
        Me.pnlARN.Location = New System.Drawing.Point(3, 36)
        Me.pnlARN.Name = "pnlARN"
        Me.pnlARN.Size = New System.Drawing.Size(383, 303)
        Me.pnlARN.TabIndex = 7
        '
        'btnSettings
        '
        Me.btnSettings.Enabled = False
        Me.btnSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSettings.Location = New System.Drawing.Point(298, 42)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.TabIndex = 105
        Me.btnSettings.Text = "&Settings"
        '
        'chkNotifyTechUpdate
        '
        Me.chkNotifyTechUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNotifyTechUpdate.Location = New System.Drawing.Point(8, 10)
        Me.chkNotifyTechUpdate.Name = "chkNotifyTechUpdate"
        Me.chkNotifyTechUpdate.Size = New System.Drawing.Size(363, 26)
        Me.chkNotifyTechUpdate.TabIndex = 104
        Me.chkNotifyTechUpdate.Text = "Also notify technicians of when their assigned work orders have been modified or " & _
            "updated."
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(8, 243)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(362, 54)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "In the above fields, use the keywords [ACTIONHISTORY], [TECHNICIAN], [ID], [SUMMAR" & _
            "Y], [DESCRIPTION], [REQUESTER], [LOCATION], [DEPARTMENT], [PRIORITY], and [DATEAS" & _
            "SIGNED] to represent their respective values."
        '
        'txtARNBody
        '
        Me.txtARNBody.AcceptsReturn = True
        Me.txtARNBody.AcceptsTab = True
        Me.txtARNBody.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARNBody.Location = New System.Drawing.Point(8, 131)
        Me.txtARNBody.Multiline = True
        Me.txtARNBody.Name = "txtARNBody"
        Me.txtARNBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtARNBody.Size = New System.Drawing.Size(365, 103)
        Me.txtARNBody.TabIndex = 103
        Me.txtARNBody.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(8, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(163, 15)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Email Body:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtARNSubject
        '
        Me.txtARNSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtARNSubject.Location = New System.Drawing.Point(8, 84)
        Me.txtARNSubject.Name = "txtARNSubject"
        Me.txtARNSubject.Size = New System.Drawing.Size(365, 20)
        Me.txtARNSubject.TabIndex = 102
        Me.txtARNSubject.Text = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(8, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(163, 15)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Email Subject Line:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(237, 415)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(317, 415)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlARN)
        Me.GroupBox1.Controls.Add(Me.chkARNEnable)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(6, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(389, 342)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Automatic Technician Notification"
        '
        'frmConfigATN
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(401, 446)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigATN"
        Me.ShowInTaskbar = False
        Me.Text = "Automatic Technician Notification"
        Me.pnlARN.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
