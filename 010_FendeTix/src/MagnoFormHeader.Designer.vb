Partial Class MagnoFormHeader
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MagnoLabel1 As MagnoLabel
    Friend WithEvents imgContainer As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHeader As MagnoPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MagnoFormHeader))
        Me.pnlHeader = New FendeTix.MagnoPanel
        Me.MagnoLabel1 = New FendeTix.MagnoLabel
        Me.imgContainer = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.MagnoLabel1)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.PanelColorMode = FendeTix.TheMagnoPanelColor.MainColor
        Me.pnlHeader.Size = New System.Drawing.Size(599, 33)
        Me.pnlHeader.TabIndex = 0
        '
        'MagnoLabel1
        '
        Me.MagnoLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.MagnoLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoLabel1.ForeColor = System.Drawing.Color.White
        Me.MagnoLabel1.Location = New System.Drawing.Point(51, 10)
        Me.MagnoLabel1.Name = "MagnoLabel1"
        Me.MagnoLabel1.PanelColorMode = FendeTix.TheMagnoPanelColor.FormBackColor
        Me.MagnoLabel1.Size = New System.Drawing.Size(366, 15)
        Me.MagnoLabel1.TabIndex = 2
        Me.MagnoLabel1.Text = "[TITLE]"
        '
        'imgContainer
        '
        Me.imgContainer.Location = New System.Drawing.Point(7, 9)
        Me.imgContainer.Name = "imgContainer"
        Me.imgContainer.Size = New System.Drawing.Size(32, 32)
        Me.imgContainer.TabIndex = 1
        Me.imgContainer.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(334, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'MagnoFormHeader
        '
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.imgContainer)
        Me.Controls.Add(Me.pnlHeader)
        Me.Name = "MagnoFormHeader"
        Me.Size = New System.Drawing.Size(599, 115)
        Me.pnlHeader.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
