Partial Class FieldControlCollection
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents pnlTip As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents CurrentPolicyRenderer As FendeTix.DraderelPolicyRenderer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FieldControlCollection))
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.pnlTip = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer
        Me.pnlTip.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlControls, "")
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(427, 236)
        Me.pnlControls.TabIndex = 0
        '
        'pnlTip
        '
        Me.pnlTip.Controls.Add(Me.Label2)
        Me.pnlTip.Controls.Add(Me.PictureBox1)
        Me.pnlTip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTip, "")
        Me.pnlTip.Location = New System.Drawing.Point(0, 0)
        Me.pnlTip.Name = "pnlTip"
        Me.pnlTip.Size = New System.Drawing.Size(427, 236)
        Me.pnlTip.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(108, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(231, 48)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "You can customize this area via the DranoTro Server settings window."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox1, "")
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(79, 106)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'FieldControlCollection
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.pnlTip)
        Me.Controls.Add(Me.pnlControls)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Name = "FieldControlCollection"
        Me.Size = New System.Drawing.Size(427, 236)
        Me.pnlTip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
