<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigureNotificationsManagementControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lstNotifications As MagnoListBox
    Friend WithEvents pnlCreateNew As System.Windows.Forms.Panel
    Friend WithEvents btnNotificationSetup As DraderelButton
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnNotificationConfig As System.Windows.Forms.Button
    Friend WithEvents btnNotificationDisable As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSetup As MagnoWebLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigureNotificationsManagementControl))
        Me.pnlCreateNew = New System.Windows.Forms.Panel
        Me.lblSetup = New FendeTix.MagnoWebLabel
        Me.btnNotificationConfig = New System.Windows.Forms.Button
        Me.btnNotificationDisable = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnNotificationSetup = New FendeTix.DraderelButton
        Me.lstNotifications = New FendeTix.MagnoListBox
        Me.pnlCreateNew.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCreateNew
        '
        Me.pnlCreateNew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCreateNew.BackColor = System.Drawing.SystemColors.Window
        Me.pnlCreateNew.Controls.Add(Me.lblSetup)
        Me.pnlCreateNew.Location = New System.Drawing.Point(12, 43)
        Me.pnlCreateNew.Name = "pnlCreateNew"
        Me.pnlCreateNew.Size = New System.Drawing.Size(457, 58)
        Me.pnlCreateNew.TabIndex = 2
        '
        'lblSetup
        '
        Me.lblSetup.BackColor = System.Drawing.SystemColors.Window
        Me.lblSetup.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblSetup.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetup.LinkText = "Setup a new automated email notification..."
        Me.lblSetup.Location = New System.Drawing.Point(10, 7)
        Me.lblSetup.Name = "lblSetup"
        Me.lblSetup.Size = New System.Drawing.Size(448, 26)
        Me.lblSetup.TabIndex = 0
        '
        'btnNotificationConfig
        '
        Me.btnNotificationConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotificationConfig.Enabled = False
        Me.btnNotificationConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNotificationConfig.Location = New System.Drawing.Point(482, 45)
        Me.btnNotificationConfig.Name = "btnNotificationConfig"
        Me.btnNotificationConfig.Size = New System.Drawing.Size(75, 23)
        Me.btnNotificationConfig.TabIndex = 4
        Me.btnNotificationConfig.Text = "&Configure"
        '
        'btnNotificationDisable
        '
        Me.btnNotificationDisable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotificationDisable.Enabled = False
        Me.btnNotificationDisable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNotificationDisable.Location = New System.Drawing.Point(482, 75)
        Me.btnNotificationDisable.Name = "btnNotificationDisable"
        Me.btnNotificationDisable.Size = New System.Drawing.Size(75, 23)
        Me.btnNotificationDisable.TabIndex = 5
        Me.btnNotificationDisable.Text = "&Disable"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoEllipsis = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(40, 371)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(411, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The notification system requires Windows XP or newer to function as well as the ." & _
            "NET Framework 3.0 or later."
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Resources.warning1
        Me.PictureBox1.Location = New System.Drawing.Point(10, 373)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'btnNotificationSetup
        '
        Me.btnNotificationSetup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNotificationSetup.ButtonImage = CType(resources.GetObject("btnNotificationSetup.ButtonImage"), System.Drawing.Image)
        Me.btnNotificationSetup.DropDown = False
        Me.btnNotificationSetup.DropDownContextMenu = Nothing
        Me.btnNotificationSetup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNotificationSetup.Location = New System.Drawing.Point(482, 14)
        Me.btnNotificationSetup.Name = "btnNotificationSetup"
        Me.btnNotificationSetup.Size = New System.Drawing.Size(75, 23)
        Me.btnNotificationSetup.TabIndex = 6
        Me.btnNotificationSetup.Text = "&Setup..."
        '
        'lstNotifications
        '
        Me.lstNotifications.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstNotifications.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstNotifications.Image = CType(resources.GetObject("lstNotifications.Image"), System.Drawing.Image)
        Me.lstNotifications.ListBoxType = FendeTix.DraderelListBoxType.DynamicListBox
        Me.lstNotifications.Location = New System.Drawing.Point(10, 14)
        Me.lstNotifications.Name = "lstNotifications"
        Me.lstNotifications.Size = New System.Drawing.Size(461, 354)
        Me.lstNotifications.TabIndex = 1
        '
        'ConfigureNotificationsManagementControl
        '
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnNotificationSetup)
        Me.Controls.Add(Me.btnNotificationDisable)
        Me.Controls.Add(Me.btnNotificationConfig)
        Me.Controls.Add(Me.pnlCreateNew)
        Me.Controls.Add(Me.lstNotifications)
        Me.Name = "ConfigureNotificationsManagementControl"
        Me.Size = New System.Drawing.Size(570, 404)
        Me.pnlCreateNew.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
