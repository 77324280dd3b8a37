<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBrowseUsers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents lstUsers As ListViewDoubleBuffered
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents CtrlSeparator_Standard2 As ctrlSeparator
    Friend WithEvents CtrlSeparator_Standard1 As ctrlSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colUsers As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents chkCheck As System.Windows.Forms.CheckBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.chkCheck = New System.Windows.Forms.CheckBox
        Me.pnlStat = New System.Windows.Forms.Panel
        Me.lblStat = New System.Windows.Forms.Label
        Me.lstUsers = New FendeTix.ListViewDoubleBuffered
        Me.colUsers = New System.Windows.Forms.ColumnHeader
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.CtrlSeparator_Standard2 = New FendeTix.ctrlSeparator
        Me.CtrlSeparator_Standard1 = New FendeTix.ctrlSeparator
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.MagnoPanel2.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.chkCheck)
        Me.MagnoPanel2.Controls.Add(Me.pnlStat)
        Me.MagnoPanel2.Controls.Add(Me.lstUsers)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel1)
        Me.MagnoPanel2.Controls.Add(Me.CtrlSeparator_Standard1)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.Mode_WhiteBeigeBorder
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(403, 480)
        Me.MagnoPanel2.TabIndex = 8
        '
        'chkCheck
        '
        Me.chkCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCheck.Location = New System.Drawing.Point(11, 444)
        Me.chkCheck.Name = "chkCheck"
        Me.chkCheck.Size = New System.Drawing.Size(104, 24)
        Me.chkCheck.TabIndex = 12
        Me.chkCheck.Text = "C&heck All"
        '
        'pnlStat
        '
        Me.pnlStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlStat.Controls.Add(Me.lblStat)
        Me.pnlStat.Location = New System.Drawing.Point(12, 47)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(378, 369)
        Me.pnlStat.TabIndex = 11
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Location = New System.Drawing.Point(39, 173)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(300, 87)
        Me.lblStat.TabIndex = 2
        Me.lblStat.Text = "Retrieving users..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lstUsers
        '
        Me.lstUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstUsers.CheckBoxes = True
        Me.lstUsers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUsers, Me.colType})
        Me.lstUsers.Location = New System.Drawing.Point(11, 46)
        Me.lstUsers.Name = "lstUsers"
        Me.lstUsers.Size = New System.Drawing.Size(381, 372)
        Me.lstUsers.TabIndex = 10
        Me.lstUsers.UseCompatibleStateImageBehavior = False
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
        Me.colType.Width = 100
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.CtrlSeparator_Standard2)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Mode_ExtremeBrown
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(403, 35)
        Me.MagnoPanel1.TabIndex = 9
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
        Me.CtrlSeparator_Standard2.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.CtrlSeparator_Standard2.Location = New System.Drawing.Point(-9, 27)
        Me.CtrlSeparator_Standard2.Name = "CtrlSeparator_Standard2"
        Me.CtrlSeparator_Standard2.Size = New System.Drawing.Size(442, 14)
        Me.CtrlSeparator_Standard2.TabIndex = 11
        '
        'CtrlSeparator_Standard1
        '
        Me.CtrlSeparator_Standard1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator_Standard1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CtrlSeparator_Standard1.Location = New System.Drawing.Point(-18, 423)
        Me.CtrlSeparator_Standard1.Name = "CtrlSeparator_Standard1"
        Me.CtrlSeparator_Standard1.Size = New System.Drawing.Size(442, 14)
        Me.CtrlSeparator_Standard1.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(235, 442)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(317, 442)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'frmBrowseUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(403, 480)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBrowseUsers"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Select User(s)..."
        Me.MagnoPanel2.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
