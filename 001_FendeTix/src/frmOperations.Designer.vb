Partial Class frmOperations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents progMain As System.Windows.Forms.ProgressBar
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents imgStatus As System.Windows.Forms.PictureBox
    Friend WithEvents imgDelete As System.Windows.Forms.PictureBox
    Friend WithEvents imgCut As System.Windows.Forms.PictureBox
    Friend WithEvents imgCopy As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOperations))
        Me.progMain = New System.Windows.Forms.ProgressBar
        Me.lblheader = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.imgStatus = New System.Windows.Forms.PictureBox
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.imgCopy = New System.Windows.Forms.PictureBox
        Me.imgCut = New System.Windows.Forms.PictureBox
        Me.imgDelete = New System.Windows.Forms.PictureBox
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.imgStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel3.SuspendLayout()
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'progMain
        '
        Me.progMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progMain.Location = New System.Drawing.Point(15, 80)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(272, 15)
        Me.progMain.TabIndex = 0
        '
        'lblheader
        '
        Me.lblheader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(52, 14)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(312, 13)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Deleting"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(300, 76)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 232
        Me.btnCancel.Text = "&Cancel"
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(15, 12)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(359, 57)
        Me.lblStatus.TabIndex = 233
        Me.lblStatus.Text = "Initiating..."
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.imgStatus)
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel2)
        Me.MagnoPanel1.Controls.Add(Me.lblheader)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.MagnoBlue
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(388, 44)
        Me.MagnoPanel1.TabIndex = 234
        '
        'imgStatus
        '
        Me.imgStatus.Image = CType(resources.GetObject("imgStatus.Image"), System.Drawing.Image)
        Me.imgStatus.Location = New System.Drawing.Point(10, 6)
        Me.imgStatus.Name = "imgStatus"
        Me.imgStatus.Size = New System.Drawing.Size(32, 32)
        Me.imgStatus.TabIndex = 2
        Me.imgStatus.TabStop = False
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 43)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.Black
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(388, 1)
        Me.MagnoPanel2.TabIndex = 0
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.imgCopy)
        Me.MagnoPanel3.Controls.Add(Me.imgCut)
        Me.MagnoPanel3.Controls.Add(Me.imgDelete)
        Me.MagnoPanel3.Controls.Add(Me.progMain)
        Me.MagnoPanel3.Controls.Add(Me.lblStatus)
        Me.MagnoPanel3.Controls.Add(Me.btnCancel)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 44)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.LightGrey
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(388, 114)
        Me.MagnoPanel3.TabIndex = 235
        '
        'imgCopy
        '
        Me.imgCopy.Image = CType(resources.GetObject("imgCopy.Image"), System.Drawing.Image)
        Me.imgCopy.Location = New System.Drawing.Point(124, 242)
        Me.imgCopy.Name = "imgCopy"
        Me.imgCopy.Size = New System.Drawing.Size(32, 32)
        Me.imgCopy.TabIndex = 236
        Me.imgCopy.TabStop = False
        '
        'imgCut
        '
        Me.imgCut.Image = CType(resources.GetObject("imgCut.Image"), System.Drawing.Image)
        Me.imgCut.Location = New System.Drawing.Point(75, 241)
        Me.imgCut.Name = "imgCut"
        Me.imgCut.Size = New System.Drawing.Size(32, 32)
        Me.imgCut.TabIndex = 235
        Me.imgCut.TabStop = False
        '
        'imgDelete
        '
        Me.imgDelete.Image = CType(resources.GetObject("imgDelete.Image"), System.Drawing.Image)
        Me.imgDelete.Location = New System.Drawing.Point(30, 244)
        Me.imgDelete.Name = "imgDelete"
        Me.imgDelete.Size = New System.Drawing.Size(32, 32)
        Me.imgDelete.TabIndex = 234
        Me.imgDelete.TabStop = False
        '
        'frmOperations
        '
        Me.AcceptButton = Me.btnCancel
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(388, 158)
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOperations"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmOperations"
        Me.MagnoPanel1.ResumeLayout(False)
        CType(Me.imgStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel3.ResumeLayout(False)
        CType(Me.imgCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDelete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
