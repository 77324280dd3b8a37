<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcludedUsers
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lstItems As ListViewDoubleBuffered
    Friend WithEvents colListItems As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents btnUserExclude As System.Windows.Forms.Button
    Friend WithEvents btnUserRemove As System.Windows.Forms.Button
    Friend WithEvents btnUserRemoveAll As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmExcludedUsers))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.lstItems = New ListViewDoubleBuffered
        Me.colListItems = New System.Windows.Forms.ColumnHeader
        Me.btnUserExclude = New System.Windows.Forms.Button
        Me.btnUserRemove = New System.Windows.Forms.Button
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnUserRemoveAll = New System.Windows.Forms.Button
        Me.lblDescription = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(258, 296)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 444
        Me.btnClose.Text = "&Close"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colListItems})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.HideSelection = False
        Me.lstItems.Location = New System.Drawing.Point(10, 157)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(239, 161)
        Me.lstItems.TabIndex = 437
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'colListItems
        '
        Me.colListItems.Text = "List Items"
        Me.colListItems.Width = 200
        '
        'btnUserExclude
        '
        Me.btnUserExclude.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserExclude.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserExclude.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserExclude.Location = New System.Drawing.Point(258, 102)
        Me.btnUserExclude.Name = "btnUserExclude"
        Me.btnUserExclude.TabIndex = 438
        Me.btnUserExclude.Text = "&Exclude"
        '
        'btnUserRemove
        '
        Me.btnUserRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserRemove.Enabled = False
        Me.btnUserRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserRemove.Location = New System.Drawing.Point(258, 157)
        Me.btnUserRemove.Name = "btnUserRemove"
        Me.btnUserRemove.TabIndex = 439
        Me.btnUserRemove.Text = "&Remove"
        '
        'txtItem
        '
        Me.txtItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItem.Location = New System.Drawing.Point(10, 103)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(239, 20)
        Me.txtItem.TabIndex = 440
        Me.txtItem.Text = ""
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(10, 84)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 14)
        Me.Label10.TabIndex = 441
        Me.Label10.Text = "Username to exclude:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(10, 137)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 14)
        Me.Label9.TabIndex = 442
        Me.Label9.Text = "Current excluded users:"
        '
        'btnUserRemoveAll
        '
        Me.btnUserRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserRemoveAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserRemoveAll.Location = New System.Drawing.Point(258, 187)
        Me.btnUserRemoveAll.Name = "btnUserRemoveAll"
        Me.btnUserRemoveAll.TabIndex = 443
        Me.btnUserRemoveAll.Text = "R&emove All"
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(56, 14)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(277, 49)
        Me.lblDescription.TabIndex = 436
        Me.lblDescription.Text = "To exclude a username from being imported during synchronization, enter it into t" & _
            "he text box below, and then click Exclude."
        '
        'frmExcludedUsers
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(343, 331)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.btnUserExclude)
        Me.Controls.Add(Me.btnUserRemove)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnUserRemoveAll)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmExcludedUsers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Excluded Users"
        Me.ResumeLayout(False)

    End Sub

End Class
