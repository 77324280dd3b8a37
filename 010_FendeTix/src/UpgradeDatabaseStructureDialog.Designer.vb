Partial Class UpgradeDatabaseStructureDialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DatabaseManagement As FendeTix.DranoTro.Components.Data.DatabaseManagement
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCreationStatus As System.Windows.Forms.Label
    Friend WithEvents progCreation As System.Windows.Forms.ProgressBar
    Friend WithEvents lblDescription As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DatabaseManagement = New FendeTix.DranoTro.Components.Data.DatabaseManagement
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblCreationStatus = New System.Windows.Forms.Label
        Me.progCreation = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        '
        'DatabaseManagement
        '
        Me.DatabaseManagement.CurrentThread = Nothing
        Me.DatabaseManagement.DatabaseAuthenticationType = FendeTix.DranoTro.Components.Data.DatabaseManagement.AuthenticationType.WindowsAuthentication
        Me.DatabaseManagement.DatabaseManagementMode = FendeTix.DranoTro.Components.Data.DatabaseManagement.ManagementMode.UpgradeDatabaseStructure
        Me.DatabaseManagement.DatabaseName = "dranotro"
        Me.DatabaseManagement.DatabasePassword = ""
        Me.DatabaseManagement.DatabaseProvider = FendeTix.DranoTro.Components.Data.DbProvider.OLEDB
        Me.DatabaseManagement.DatabaseServer = Nothing
        Me.DatabaseManagement.DatabaseType = FendeTix.DranoTro.Components.Data.DbType.Access
        Me.DatabaseManagement.DatabaseUsername = "Admin"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(322, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Setting Up Database Structure"
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(20, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(376, 23)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Setup is managing the database structure for version [VERSION]."
        '
        'lblCreationStatus
        '
        Me.lblCreationStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreationStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreationStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreationStatus.Location = New System.Drawing.Point(20, 73)
        Me.lblCreationStatus.Name = "lblCreationStatus"
        Me.lblCreationStatus.Size = New System.Drawing.Size(336, 31)
        Me.lblCreationStatus.TabIndex = 318
        Me.lblCreationStatus.Text = "Beginning creation process..."
        '
        'progCreation
        '
        Me.progCreation.Location = New System.Drawing.Point(20, 111)
        Me.progCreation.Name = "progCreation"
        Me.progCreation.Size = New System.Drawing.Size(340, 12)
        Me.progCreation.TabIndex = 317
        '
        'UpgradeDatabaseStructureDialog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(380, 157)
        Me.Controls.Add(Me.lblCreationStatus)
        Me.Controls.Add(Me.progCreation)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UpgradeDatabaseStructureDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Database Management"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
