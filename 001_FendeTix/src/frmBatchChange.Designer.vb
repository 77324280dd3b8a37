Partial Class frmBatchChange
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlFields As System.Windows.Forms.Panel
    Friend WithEvents CurrentPolicyRenderer As DraderelPolicyRenderer
    Friend WithEvents pnlStat As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MagnoProgress1 As DraderelProgress
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmBatchChange))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.pnlStat = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.MagnoProgress1 = New FendeTix.DraderelProgress
        Me.pnlFields = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.CurrentPolicyRenderer = New DraderelPolicyRenderer
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.pnlStat)
        Me.MagnoPanel1.Controls.Add(Me.pnlFields)
        Me.MagnoPanel1.Controls.Add(Me.Label2)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.SolidWhite
        Me.MagnoPanel1.Size = New System.Drawing.Size(399, 438)
        Me.MagnoPanel1.TabIndex = 0
        '
        'pnlStat
        '
        Me.pnlStat.Controls.Add(Me.Label3)
        Me.pnlStat.Controls.Add(Me.MagnoProgress1)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStat, "")
        Me.pnlStat.Location = New System.Drawing.Point(10, 55)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(384, 377)
        Me.pnlStat.TabIndex = 4
        Me.pnlStat.Visible = False
        '
        'Label3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(67, 172)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(251, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Processing..."
        '
        'MagnoProgress1
        '
        Me.MagnoProgress1.Animated = True
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoProgress1, "")
        Me.MagnoProgress1.Location = New System.Drawing.Point(67, 193)
        Me.MagnoProgress1.Name = "MagnoProgress1"
        Me.MagnoProgress1.Size = New System.Drawing.Size(250, 15)
        Me.MagnoProgress1.TabIndex = 2
        '
        'pnlFields
        '
        Me.pnlFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlFields.AutoScroll = True
        Me.pnlFields.DockPadding.All = 5
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlFields, "")
        Me.pnlFields.Location = New System.Drawing.Point(15, 59)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.Size = New System.Drawing.Size(373, 365)
        Me.pnlFields.TabIndex = 3
        '
        'Label2
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(62, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(317, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Change the field information for multiple items at a time."
        '
        'Label1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(62, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(317, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Batch-Edit Items"
        '
        'PictureBox1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox1, "")
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel2, "")
        Me.MagnoPanel2.Location = New System.Drawing.Point(399, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.ClientColor
        Me.MagnoPanel2.Size = New System.Drawing.Size(100, 438)
        Me.MagnoPanel2.TabIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnCancel, "")
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(13, 41)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnOK, "WorkOrders_Summary")
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(13, 11)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel3, "")
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.SolidColor
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 438)
        Me.MagnoPanel3.TabIndex = 2
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'frmBatchChange
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(499, 438)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "frmBatchChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Batch-Edit Items"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
