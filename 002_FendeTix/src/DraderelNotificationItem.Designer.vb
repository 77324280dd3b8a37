Partial Class DraderelNotificationItem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not Components Is Nothing Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnConfigure As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As ctrlTextSeparator
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents pnlMain As DraderelPanel
    Friend WithEvents imgDraderel As DraderelImage
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DraderelNotificationItem))
        Me.pnlMain = New FendeTix.DraderelPanel
        Me.imgDraderel = New FendeTix.DraderelImage
        Me.btnConfigure = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblTitle = New ctrlTextSeparator
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.pnlMain.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(250, Byte), CType(250, Byte), CType(249, Byte))
        Me.pnlMain.Controls.Add(Me.imgDraderel)
        Me.pnlMain.Controls.Add(Me.btnConfigure)
        Me.pnlMain.Controls.Add(Me.lblStatus)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.lblDescription)
        Me.pnlMain.Controls.Add(Me.lblTitle)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(1, 1)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = TheDraderelPanelColor.Light
        Me.pnlMain.Size = New System.Drawing.Size(484, 233)
        Me.pnlMain.TabIndex = 2
        '
        'imgDraderel
        '
        Me.imgDraderel.Image = CType(resources.GetObject("imgDraderel.Image"), System.Drawing.Image)
        Me.imgDraderel.ImageEnabled = True
        Me.imgDraderel.Location = New System.Drawing.Point(8, 37)
        Me.imgDraderel.Name = "imgDraderel"
        Me.imgDraderel.Size = New System.Drawing.Size(39, 34)
        Me.imgDraderel.TabIndex = 14
        '
        'btnConfigure
        '
        Me.btnConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigure.Location = New System.Drawing.Point(326, 69)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(149, 23)
        Me.btnConfigure.TabIndex = 11
        Me.btnConfigure.Text = "Configure Notification"
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(101, 73)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(133, 23)
        Me.lblStatus.TabIndex = 10
        Me.lblStatus.Text = "Disabled"
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(50, 73)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 23)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Status:"
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(50, 35)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(423, 30)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "When enabled, an email is sent to selected users, notifying them of when a new wo" & _
            "rk order has been submitted via the Web Client."
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblTitle.Location = New System.Drawing.Point(8, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.SeparatorText = "New Submission Notification"
        Me.lblTitle.Size = New System.Drawing.Size(470, 16)
        Me.lblTitle.TabIndex = 7
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(233, Byte), CType(231, Byte), CType(227, Byte))
        Me.DraderelPanel1.Controls.Add(Me.pnlMain)
        Me.DraderelPanel1.DockPadding.All = 1
        Me.DraderelPanel1.Location = New System.Drawing.Point(6, 7)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.Gray10
        Me.DraderelPanel1.Size = New System.Drawing.Size(486, 235)
        Me.DraderelPanel1.TabIndex = 3
        '
        'DraderelNotificationItem
        '
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Name = "DraderelNotificationItem"
        Me.Size = New System.Drawing.Size(498, 242)
        Me.pnlMain.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
