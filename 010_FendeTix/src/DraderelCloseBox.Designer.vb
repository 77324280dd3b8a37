<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelCloseBox
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents imgNormal As System.Windows.Forms.PictureBox
    Friend WithEvents imgHighlighted As System.Windows.Forms.PictureBox
    Friend WithEvents imgPressed As System.Windows.Forms.PictureBox
    Friend WithEvents imgMain As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DraderelCloseBox))
        Me.imgNormal = New System.Windows.Forms.PictureBox
        Me.imgHighlighted = New System.Windows.Forms.PictureBox
        Me.imgPressed = New System.Windows.Forms.PictureBox
        Me.imgMain = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'imgNormal
        '
        Me.imgNormal.Image = CType(resources.GetObject("imgNormal.Image"), System.Drawing.Image)
        Me.imgNormal.Location = New System.Drawing.Point(115, 156)
        Me.imgNormal.Name = "imgNormal"
        Me.imgNormal.Size = New System.Drawing.Size(13, 13)
        Me.imgNormal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgNormal.TabIndex = 0
        Me.imgNormal.TabStop = False
        '
        'imgHighlighted
        '
        Me.imgHighlighted.Image = CType(resources.GetObject("imgHighlighted.Image"), System.Drawing.Image)
        Me.imgHighlighted.Location = New System.Drawing.Point(136, 157)
        Me.imgHighlighted.Name = "imgHighlighted"
        Me.imgHighlighted.Size = New System.Drawing.Size(13, 13)
        Me.imgHighlighted.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgHighlighted.TabIndex = 1
        Me.imgHighlighted.TabStop = False
        '
        'imgPressed
        '
        Me.imgPressed.Image = CType(resources.GetObject("imgPressed.Image"), System.Drawing.Image)
        Me.imgPressed.Location = New System.Drawing.Point(156, 158)
        Me.imgPressed.Name = "imgPressed"
        Me.imgPressed.Size = New System.Drawing.Size(13, 13)
        Me.imgPressed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgPressed.TabIndex = 2
        Me.imgPressed.TabStop = False
        '
        'imgMain
        '
        Me.imgMain.Image = CType(resources.GetObject("imgMain.Image"), System.Drawing.Image)
        Me.imgMain.Location = New System.Drawing.Point(0, 0)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.Size = New System.Drawing.Size(13, 13)
        Me.imgMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgMain.TabIndex = 3
        Me.imgMain.TabStop = False
        '
        'DraderelCloseBox
        '
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.imgPressed)
        Me.Controls.Add(Me.imgHighlighted)
        Me.Controls.Add(Me.imgNormal)
        Me.Name = "DraderelCloseBox"
        Me.Size = New System.Drawing.Size(13, 13)
        Me.ResumeLayout(False)

    End Sub

End Class
