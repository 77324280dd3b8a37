<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MagnoControlLabel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents imgLeft As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents txtLabel As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.imgLeft = New System.Windows.Forms.PictureBox
        Me.txtLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'imgLeft
        '
        Me.imgLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.imgLeft.Location = New System.Drawing.Point(0, 0)
        Me.imgLeft.Name = "imgLeft"
        Me.imgLeft.Size = New System.Drawing.Size(15, 22)
        Me.imgLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgLeft.TabIndex = 0
        Me.imgLeft.TabStop = False
        '
        'txtLabel
        '
        Me.txtLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtLabel.Location = New System.Drawing.Point(22, 4)
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.Size = New System.Drawing.Size(412, 15)
        Me.txtLabel.TabIndex = 2
        Me.txtLabel.Text = "[Label]"
        Me.txtLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MagnoControlLabel
        '
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.imgLeft)
        Me.Name = "MagnoControlLabel"
        Me.Size = New System.Drawing.Size(440, 22)
        Me.ResumeLayout(False)

    End Sub

End Class
