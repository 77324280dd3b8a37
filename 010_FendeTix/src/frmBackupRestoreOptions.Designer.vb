Partial Class frmBackupRestoreOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator11 As ctrlTextSeparator
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator9 As ctrlTextSeparator
    Friend WithEvents btnBackup As System.Windows.Forms.Button
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator10 As ctrlTextSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBackupRestoreOptions))
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnRestore = New System.Windows.Forms.Button
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator9 = New FendeTix.ctrlTextSeparator
        Me.btnBackup = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.White
        Me.DraderelPanel1.Controls.Add(Me.btnClose)
        Me.DraderelPanel1.Controls.Add(Me.Label1)
        Me.DraderelPanel1.Controls.Add(Me.btnRestore)
        Me.DraderelPanel1.Controls.Add(Me.CtrlTextSeparator11)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox3)
        Me.DraderelPanel1.Controls.Add(Me.Label6)
        Me.DraderelPanel1.Controls.Add(Me.CtrlTextSeparator9)
        Me.DraderelPanel1.Controls.Add(Me.btnBackup)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox4)
        Me.DraderelPanel1.Controls.Add(Me.Label7)
        Me.DraderelPanel1.Controls.Add(Me.CtrlTextSeparator10)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(461, 315)
        Me.DraderelPanel1.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(368, 274)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 420
        Me.btnClose.Text = "&Close"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(18, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(425, 31)
        Me.Label1.TabIndex = 419
        Me.Label1.Tag = ""
        Me.Label1.Text = "To configure Automatic Backups, please use the DranoTro Server Settings window, " & _
            "under Configure Server Options."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(344, 169)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.TabIndex = 417
        Me.btnRestore.Text = "&Restore"
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(17, 197)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.SeparatorText = "Automatic Backups"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(439, 16)
        Me.CtrlTextSeparator11.TabIndex = 418
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(17, 136)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 416
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(61, 138)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(384, 31)
        Me.Label6.TabIndex = 415
        Me.Label6.Tag = ""
        Me.Label6.Text = "To restore a backup from a backup file, click Restore.  You will have to specify " & _
            "the location of the backup, as well as other options."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator9
        '
        Me.CtrlTextSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator9.Location = New System.Drawing.Point(17, 108)
        Me.CtrlTextSeparator9.Name = "CtrlTextSeparator9"
        Me.CtrlTextSeparator9.SeparatorText = "Restore"
        Me.CtrlTextSeparator9.Size = New System.Drawing.Size(439, 16)
        Me.CtrlTextSeparator9.TabIndex = 414
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackup.Location = New System.Drawing.Point(344, 73)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.TabIndex = 413
        Me.btnBackup.Text = "&Backup"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(17, 40)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 412
        Me.PictureBox4.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(61, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(384, 31)
        Me.Label7.TabIndex = 411
        Me.Label7.Tag = ""
        Me.Label7.Text = "To create a backup of the entire DranoTro File System, click Backup.  This will " & _
            "create a backup of all information and settings."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(17, 12)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.SeparatorText = "Backup"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(439, 16)
        Me.CtrlTextSeparator10.TabIndex = 410
        '
        'frmBackupRestoreOptions
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(461, 315)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBackupRestoreOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Backup/Restore Options"
        Me.DraderelPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
