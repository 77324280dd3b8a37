Partial Public Class frmAutomationActionCreate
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

    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents pnlLookup As System.Windows.Forms.Panel
    Friend WithEvents btnLookup As FendeTix.DraderelButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lstActionTypes As System.Windows.Forms.ComboBox
    Friend WithEvents btnActionCreate As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lnkCustomNotification As FendeTix.ctrlLinkText
    Friend WithEvents txtValue As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutomationActionCreate))
        Me.lblDescription = New System.Windows.Forms.Label
        Me.pnlControl = New System.Windows.Forms.Panel
        Me.txtValue = New System.Windows.Forms.TextBox
        Me.pnlLookup = New System.Windows.Forms.Panel
        Me.btnLookup = New FendeTix.DraderelButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblHeader = New System.Windows.Forms.Label
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstActionTypes = New System.Windows.Forms.ComboBox
        Me.btnActionCreate = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lnkCustomNotification = New FendeTix.ctrlLinkText
        Me.pnlControl.SuspendLayout()
        Me.pnlLookup.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(11, 110)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(301, 15)
        Me.lblDescription.TabIndex = 415
        Me.lblDescription.Text = "[Description]"
        '
        'pnlControl
        '
        Me.pnlControl.Controls.Add(Me.txtValue)
        Me.pnlControl.Controls.Add(Me.pnlLookup)
        Me.pnlControl.Location = New System.Drawing.Point(10, 130)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(302, 21)
        Me.pnlControl.TabIndex = 414
        '
        'txtValue
        '
        Me.txtValue.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtValue.Location = New System.Drawing.Point(0, 0)
        Me.txtValue.Name = "txtValue"
        Me.txtValue.Size = New System.Drawing.Size(274, 20)
        Me.txtValue.TabIndex = 417
        '
        'pnlLookup
        '
        Me.pnlLookup.Controls.Add(Me.btnLookup)
        Me.pnlLookup.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlLookup.Location = New System.Drawing.Point(274, 0)
        Me.pnlLookup.Name = "pnlLookup"
        Me.pnlLookup.Size = New System.Drawing.Size(28, 21)
        Me.pnlLookup.TabIndex = 416
        '
        'btnLookup
        '
        Me.btnLookup.ButtonImage = CType(resources.GetObject("btnLookup.ButtonImage"), System.Drawing.Image)
        Me.btnLookup.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnLookup.DropDown = False
        Me.btnLookup.DropDownContextMenu = Nothing
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(5, 0)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(23, 21)
        Me.btnLookup.TabIndex = 416
        Me.btnLookup.Text = "..."
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(50, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(261, 27)
        Me.Label5.TabIndex = 410
        Me.Label5.Text = "Specify the action type and its criteria, then click Create Action."
        '
        'lblHeader
        '
        Me.lblHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(50, 12)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(242, 15)
        Me.lblHeader.TabIndex = 409
        Me.lblHeader.Text = "Add Automation Action"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(11, 11)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.TabIndex = 405
        Me.PictureBox7.TabStop = False
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Action Type:"
        '
        'lstActionTypes
        '
        Me.lstActionTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstActionTypes.Items.AddRange(New Object() {"Notify user(s)...", "Delete item...", "Move to folder...", "Modify item information..."})
        Me.lstActionTypes.Location = New System.Drawing.Point(99, 72)
        Me.lstActionTypes.MaxDropDownItems = 25
        Me.lstActionTypes.Name = "lstActionTypes"
        Me.lstActionTypes.Size = New System.Drawing.Size(213, 21)
        Me.lstActionTypes.TabIndex = 1
        '
        'btnActionCreate
        '
        Me.btnActionCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActionCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActionCreate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActionCreate.Location = New System.Drawing.Point(113, 223)
        Me.btnActionCreate.Name = "btnActionCreate"
        Me.btnActionCreate.Size = New System.Drawing.Size(120, 23)
        Me.btnActionCreate.TabIndex = 406
        Me.btnActionCreate.Text = "C&reate Action"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(237, 223)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 407
        Me.btnCancel.Text = "&Cancel"
        '
        'lnkCustomNotification
        '
        Me.lnkCustomNotification.LinkHeadline = "Customize Notification for this Action"
        Me.lnkCustomNotification.LinkText = "Click here to customize the message body and subject."
        Me.lnkCustomNotification.Location = New System.Drawing.Point(-3, 160)
        Me.lnkCustomNotification.Name = "lnkCustomNotification"
        Me.lnkCustomNotification.Size = New System.Drawing.Size(320, 38)
        Me.lnkCustomNotification.TabIndex = 416
        Me.lnkCustomNotification.Visible = False
        '
        'frmAutomationActionCreate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(329, 258)
        Me.Controls.Add(Me.lnkCustomNotification)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.pnlControl)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstActionTypes)
        Me.Controls.Add(Me.btnActionCreate)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAutomationActionCreate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add Action"
        Me.pnlControl.ResumeLayout(False)
        Me.pnlControl.PerformLayout()
        Me.pnlLookup.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
