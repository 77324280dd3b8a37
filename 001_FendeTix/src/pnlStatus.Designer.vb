Partial Class pnlStatus
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents pnlProgress As System.Windows.Forms.Panel
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents progMain As FendeTix.DraderelProgressCool
    Friend WithEvents lblErrorMessage As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlStatus))
        Me.pnlProgress = New System.Windows.Forms.Panel
        Me.progMain = New FendeTix.DraderelProgressCool
        Me.lblStat = New System.Windows.Forms.Label
        Me.pnlError = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblErrorMessage = New System.Windows.Forms.Label
        Me.pnlProgress.SuspendLayout()
        Me.pnlError.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlProgress
        '
        Me.pnlProgress.Controls.Add(Me.progMain)
        Me.pnlProgress.Controls.Add(Me.lblStat)
        Me.pnlProgress.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlProgress.Location = New System.Drawing.Point(0, 0)
        Me.pnlProgress.Name = "pnlProgress"
        Me.pnlProgress.Size = New System.Drawing.Size(514, 564)
        Me.pnlProgress.TabIndex = 321
        '
        'progMain
        '
        Me.progMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.progMain.CurrentlyEnabled = True
        Me.progMain.CurrentStep = 9
        Me.progMain.Location = New System.Drawing.Point(173, 284)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(149, 40)
        Me.progMain.TabIndex = 15
        '
        'lblStat
        '
        Me.lblStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(150, 258)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(250, 23)
        Me.lblStat.TabIndex = 1
        Me.lblStat.Text = "Retrieving information.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlError
        '
        Me.pnlError.Controls.Add(Me.PictureBox1)
        Me.pnlError.Controls.Add(Me.lblErrorMessage)
        Me.pnlError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlError.Location = New System.Drawing.Point(0, 0)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(514, 564)
        Me.pnlError.TabIndex = 322
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(113, 266)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'lblErrorMessage
        '
        Me.lblErrorMessage.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblErrorMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblErrorMessage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorMessage.Location = New System.Drawing.Point(152, 274)
        Me.lblErrorMessage.Name = "lblErrorMessage"
        Me.lblErrorMessage.Size = New System.Drawing.Size(250, 46)
        Me.lblErrorMessage.TabIndex = 6
        Me.lblErrorMessage.Text = "Retrieving information.  Please standby..."
        Me.lblErrorMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlStatus
        '
        Me.Controls.Add(Me.pnlProgress)
        Me.Controls.Add(Me.pnlError)
        Me.Name = "pnlStatus"
        Me.Size = New System.Drawing.Size(514, 564)
        Me.pnlProgress.ResumeLayout(False)
        Me.pnlError.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
