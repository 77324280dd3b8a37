Partial Class frmDatabaseConfig
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ' Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer. 
    ' Do not modify it using the code editor.
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Public WithEvents DatabaseConfiguration As ctrlDatabaseConfig
    Friend WithEvents DraderelPanel1 As DraderelPanel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseConfig))
        Me.btnClose = New System.Windows.Forms.Button
        Me.DraderelPanel1 = New DraderelPanel
        Me.DatabaseConfiguration = New ctrlDatabaseConfig
        Me.DraderelPanel4 = New DraderelPanel
        Me.DraderelPanel5 = New DraderelPanel
        Me.DraderelPanel1.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(493, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "&Close"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DatabaseConfiguration)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.BackColor
        Me.DraderelPanel1.Size = New System.Drawing.Size(587, 432)
        Me.DraderelPanel1.TabIndex = 9
        '
        'DatabaseConfiguration
        '
        Me.DatabaseConfiguration.CheckForPreviousVersion = False
        Me.DatabaseConfiguration.CurrentParameters = Nothing
        Me.DatabaseConfiguration.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DatabaseConfiguration.Location = New System.Drawing.Point(0, 0)
        Me.DatabaseConfiguration.Name = "DatabaseConfiguration"
        Me.DatabaseConfiguration.Size = New System.Drawing.Size(587, 432)
        Me.DatabaseConfiguration.TabIndex = 0
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.btnClose)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 432)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelColorMode = TheDraderelPanelColor.BackColor
        Me.DraderelPanel4.Size = New System.Drawing.Size(587, 47)
        Me.DraderelPanel4.TabIndex = 8
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel5.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelColorMode = TheDraderelPanelColor.MainColor
        Me.DraderelPanel5.Size = New System.Drawing.Size(587, 1)
        Me.DraderelPanel5.TabIndex = 1
        '
        'frmDatabaseConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(587, 479)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseConfig"
        Me.Text = "Database Configuration"
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
