Partial Class frmBulletinBrowseUsers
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
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_Standard2 As FendeTix.ctrlSeparator
    Friend WithEvents CtrlSeparator_Standard1 As FendeTix.ctrlSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colUsers As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstUsers As FendeTix.ListViewDoubleBuffered
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.lstUsers = New FendeTix.ListViewDoubleBuffered
        Me.colUsers = New System.Windows.Forms.ColumnHeader
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.CtrlSeparator_Standard2 = New FendeTix.ctrlSeparator
        Me.CtrlSeparator_Standard1 = New FendeTix.ctrlSeparator
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.DraderelPanel2.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(250, Byte), CType(250, Byte), CType(250, Byte))
        Me.DraderelPanel2.Controls.Add(Me.lstUsers)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel1)
        Me.DraderelPanel2.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.DraderelPanel2.Controls.Add(Me.btnOK)
        Me.DraderelPanel2.Controls.Add(Me.btnCancel)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.Standard
        Me.DraderelPanel2.Size = New System.Drawing.Size(458, 447)
        Me.DraderelPanel2.TabIndex = 7
        '
        'lstUsers
        '
        Me.lstUsers.CheckBoxes = True
        Me.lstUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUsers, Me.colType})
        Me.lstUsers.Location = New System.Drawing.Point(11, 46)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(436, 342)
        Me.lstUsers.TabIndex = 10
        Me.lstUsers.View = System.Windows.Forms.View.Details
        '
        'colUsers
        '
        Me.colUsers.Text = "Users"
        Me.colUsers.Width = 250
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 150
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel1.Controls.Add(Me.lblTitle)
        Me.DraderelPanel1.Controls.Add(Me.CtrlSeparator_Standard2)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.TitleBar
        Me.DraderelPanel1.Size = New System.Drawing.Size(458, 35)
        Me.DraderelPanel1.TabIndex = 9
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(358, 23)
        Me.lblTitle.TabIndex = 9
        Me.lblTitle.Text = "Select User(s)..."
        '
        'CtrlSeparator_Standard2
        '
        Me.CtrlSeparator_Standard2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.CtrlSeparator_Standard2.Location = New System.Drawing.Point(-9, 27)
        Me.CtrlSeparator_Standard2.Name = "CtrlSeparator_Standard2"
        Me.CtrlSeparator_Standard2.Size = New System.Drawing.Size(497, 14)
        Me.CtrlSeparator_Standard2.TabIndex = 11
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.FromArgb(CType(250, Byte), CType(250, Byte), CType(250, Byte))
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-18, 390)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(497, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(290, 409)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(372, 409)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'frmBulletinBrowseUsers
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(458, 447)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBulletinBrowseUsers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Select User(s)..."
        Me.DraderelPanel2.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
