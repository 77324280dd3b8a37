Partial Class ConditionControlCollection
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents pnlTip As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlComposing As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConditionControlCollection))
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.pnlTip = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pnlComposing = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlTip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComposing.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.AutoScroll = True
        Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(476, 252)
        Me.pnlControls.TabIndex = 0
        '
        'pnlTip
        '
        Me.pnlTip.Controls.Add(Me.Label2)
        Me.pnlTip.Controls.Add(Me.PictureBox1)
        Me.pnlTip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTip.Location = New System.Drawing.Point(0, 0)
        Me.pnlTip.Name = "pnlTip"
        Me.pnlTip.Size = New System.Drawing.Size(476, 252)
        Me.pnlTip.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(133, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "To add a new condition, click Add Condition."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(104, 114)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'pnlComposing
        '
        Me.pnlComposing.Controls.Add(Me.Label1)
        Me.pnlComposing.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlComposing.Location = New System.Drawing.Point(0, 0)
        Me.pnlComposing.Name = "pnlComposing"
        Me.pnlComposing.Size = New System.Drawing.Size(476, 252)
        Me.pnlComposing.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(75, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(326, 62)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Composing interface..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ConditionControlCollection
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.pnlTip)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.pnlComposing)
        Me.Name = "ConditionControlCollection"
        Me.Size = New System.Drawing.Size(476, 252)
        Me.pnlTip.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComposing.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
