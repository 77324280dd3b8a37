Partial Public Class frmAutomationNotification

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnLookup As FendeTix.DraderelButton
    Friend WithEvents txtValue As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkWorkOrderCreator As System.Windows.Forms.RadioButton
    Friend WithEvents chkWorkOrderTechnicians As System.Windows.Forms.RadioButton
    Friend WithEvents chkWorkOrderRequester As System.Windows.Forms.RadioButton
    Friend WithEvents chkWorkOrderUsers As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAutomationNotification))
        Me.chkWorkOrderCreator = New System.Windows.Forms.RadioButton()
        Me.chkWorkOrderTechnicians = New System.Windows.Forms.RadioButton()
        Me.chkWorkOrderRequester = New System.Windows.Forms.RadioButton()
        Me.chkWorkOrderUsers = New System.Windows.Forms.RadioButton()
        Me.btnLookup = New FendeTix.DraderelButton()
        Me.txtValue = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkWorkOrderCreator
        '
        Me.chkWorkOrderCreator.Checked = True
        Me.chkWorkOrderCreator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderCreator.Location = New System.Drawing.Point(14, 63)
        Me.chkWorkOrderCreator.Name = "chkWorkOrderCreator"
        Me.chkWorkOrderCreator.Size = New System.Drawing.Size(226, 14)
        Me.chkWorkOrderCreator.TabIndex = 0
        Me.chkWorkOrderCreator.TabStop = True
        Me.chkWorkOrderCreator.Text = "Notify work order creator"
        '
        'chkWorkOrderTechnicians
        '
        Me.chkWorkOrderTechnicians.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderTechnicians.Location = New System.Drawing.Point(14, 93)
        Me.chkWorkOrderTechnicians.Name = "chkWorkOrderTechnicians"
        Me.chkWorkOrderTechnicians.Size = New System.Drawing.Size(226, 14)
        Me.chkWorkOrderTechnicians.TabIndex = 1
        Me.chkWorkOrderTechnicians.Text = "Notify work order technician(s)"
        '
        'chkWorkOrderRequester
        '
        Me.chkWorkOrderRequester.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderRequester.Location = New System.Drawing.Point(14, 123)
        Me.chkWorkOrderRequester.Name = "chkWorkOrderRequester"
        Me.chkWorkOrderRequester.Size = New System.Drawing.Size(226, 14)
        Me.chkWorkOrderRequester.TabIndex = 2
        Me.chkWorkOrderRequester.Text = "Notify work order requester"
        '
        'chkWorkOrderUsers
        '
        Me.chkWorkOrderUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderUsers.Location = New System.Drawing.Point(14, 153)
        Me.chkWorkOrderUsers.Name = "chkWorkOrderUsers"
        Me.chkWorkOrderUsers.Size = New System.Drawing.Size(226, 14)
        Me.chkWorkOrderUsers.TabIndex = 3
        Me.chkWorkOrderUsers.Text = "Notify specific user or email address"
        '
        'btnLookup
        '
        Me.btnLookup.ButtonImage = CType(resources.GetObject("btnLookup.ButtonImage"), System.Drawing.Image)
        Me.btnLookup.DropDown = False
        Me.btnLookup.DropDownContextMenu = Nothing
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(220, 174)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(23, 21)
        Me.btnLookup.TabIndex = 417
        Me.btnLookup.Text = "..."
        '
        'txtValue
        '
        Me.txtValue.Location = New System.Drawing.Point(30, 174)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(186, 20)
        Me.txtValue.TabIndex = 418
        Me.txtValue.Text = ""
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(59, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 41)
        Me.Label1.TabIndex = 419
        Me.Label1.Text = "Specify who you would like to have notified when this automation entry is execute" & _
        "d."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 420
        Me.PictureBox1.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(87, 208)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 421
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(168, 208)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 422
        Me.btnCancel.Text = "&Cancel"
        '
        'frmAutomationNotification
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(258, 243)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtValue)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.chkWorkOrderUsers)
        Me.Controls.Add(Me.chkWorkOrderRequester)
        Me.Controls.Add(Me.chkWorkOrderTechnicians)
        Me.Controls.Add(Me.chkWorkOrderCreator)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutomationNotification"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Notification"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
