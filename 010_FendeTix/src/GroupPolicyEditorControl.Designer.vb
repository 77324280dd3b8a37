<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GroupPolicyEditorControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lstPolicies As MagnoListBox
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator5 As FendeTix.ctrlTextSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GroupPolicyEditorControl))
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnCreate = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.lstPolicies = New FendeTix.MagnoListBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButtons
        '
        Me.pnlButtons.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButtons.Controls.Add((Me.btnCreate))
        Me.pnlButtons.Controls.Add((Me.btnModify))
        Me.pnlButtons.Controls.Add((Me.btnDelete))
        Me.pnlButtons.Location = New System.Drawing.Point(500, 116)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(75, 129)
        Me.pnlButtons.TabIndex = 9
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCreate.Location = New System.Drawing.Point(0, 0)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.TabIndex = 1
        Me.btnCreate.Text = "&Create"
        '
        'btnModify
        '
        Me.btnModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnModify.Enabled = False
        Me.btnModify.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnModify.Location = New System.Drawing.Point(0, 29)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.TabIndex = 2
        Me.btnModify.Text = "&Modify"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(0, 58)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "&Delete"
        '
        'lstPolicies
        '
        Me.lstPolicies.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPolicies.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstPolicies.Image = CType(resources.GetObject("lstPolicies.Image"), System.Drawing.Image)
        Me.lstPolicies.ListBoxType = FendeTix.DraderelListBoxType.None
        Me.lstPolicies.Location = New System.Drawing.Point(11, 72)
        Me.lstPolicies.Name = "lstPolicies"
        Me.lstPolicies.Size = New System.Drawing.Size(479, 316)
        Me.lstPolicies.TabIndex = 7
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Enabled = False
        Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(500, 73)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.Text = "&Select"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(52, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(517, 34)
        Me.Label2.TabIndex = 311
        Me.Label2.Text = "You can simplify user account management by creating group policies.  To configure the group pol" & _
            "icies for this server, click Group Policies."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(11, 5)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Configure Group Policies"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(564, 16)
        Me.CtrlTextSeparator5.TabIndex = 310
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 312
        Me.PictureBox1.TabStop = False
        '
        'GroupPolicyEditorControl
        '
        Me.Controls.Add((Me.PictureBox1))
        Me.Controls.Add((Me.Label2))
        Me.Controls.Add((Me.CtrlTextSeparator5))
        Me.Controls.Add((Me.pnlButtons))
        Me.Controls.Add((Me.btnSelect))
        Me.Controls.Add((Me.lstPolicies))
        Me.Name = "GroupPolicyEditorControl"
        Me.Size = New System.Drawing.Size(589, 401)
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
