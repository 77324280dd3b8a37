<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseTestingConnection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoLabel1 As FendeTix.MagnoLabel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents progStatus As FendeTix.DraderelProgressCool

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmDatabaseTestingConnection))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MagnoLabel1 = New FendeTix.MagnoLabel
        Me.progStatus = New FendeTix.DraderelProgressCool
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'MagnoLabel1
        '
        Me.MagnoLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MagnoLabel1.Location = New System.Drawing.Point(56, 17)
        Me.MagnoLabel1.Name = "MagnoLabel1"
        Me.MagnoLabel1.PanelColorMode = FendeTix.TheMagnoPanelColor.None
        Me.MagnoLabel1.Size = New System.Drawing.Size(242, 26)
        Me.MagnoLabel1.TabIndex = 7
        Me.MagnoLabel1.Text = "Attempting to establish a connection to the database server..."
        '
        'progStatus
        '
        Me.progStatus.CurrentlyEnabled = True
        Me.progStatus.CurrentStep = 5
        Me.progStatus.Location = New System.Drawing.Point(96, 37)
        Me.progStatus.Name = "progStatus"
        Me.progStatus.Size = New System.Drawing.Size(149, 45)
        Me.progStatus.TabIndex = 6
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(247, 79)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'frmDatabaseTestingConnection
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(337, 117)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MagnoLabel1)
        Me.Controls.Add(Me.progStatus)
        Me.Controls.Add(Me.btnCancel)
        Me.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseTestingConnection"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Checking Database Connectivity"
        Me.ResumeLayout(False)

    End Sub

End Class
