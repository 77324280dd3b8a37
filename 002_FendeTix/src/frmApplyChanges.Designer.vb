Partial Class frmApplyChanges
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkFolderOnly As System.Windows.Forms.RadioButton
    Friend WithEvents chkFolderAndSubfolders As System.Windows.Forms.RadioButton
    Friend WithEvents lblDirectory As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmApplyChanges))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDirectory = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkFolderOnly = New System.Windows.Forms.RadioButton
        Me.chkFolderAndSubfolders = New System.Windows.Forms.RadioButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(52, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 30)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "You've chosen to change the permission entries for the following folder:"
        '
        'lblDirectory
        '
        Me.lblDirectory.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectory.Location = New System.Drawing.Point(11, 53)
        Me.lblDirectory.Name = "lblDirectory"
        Me.lblDirectory.Size = New System.Drawing.Size(343, 28)
        Me.lblDirectory.TabIndex = 2
        Me.lblDirectory.Text = "\Work Orders\Completed Work Orders"
        Me.lblDirectory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(329, 30)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Do you want to apply these changes to this folder only, or do you want to apply it" & _
            " to all subfolders as well? "
        '
        'chkFolderOnly
        '
        Me.chkFolderOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFolderOnly.Location = New System.Drawing.Point(11, 132)
        Me.chkFolderOnly.Name = "chkFolderOnly"
        Me.chkFolderOnly.Size = New System.Drawing.Size(191, 24)
        Me.chkFolderOnly.TabIndex = 4
        Me.chkFolderOnly.Text = "Apply changes to this folder only"
        '
        'chkFolderAndSubfolders
        '
        Me.chkFolderAndSubfolders.Checked = True
        Me.chkFolderAndSubfolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFolderAndSubfolders.Location = New System.Drawing.Point(11, 155)
        Me.chkFolderAndSubfolders.Name = "chkFolderAndSubfolders"
        Me.chkFolderAndSubfolders.Size = New System.Drawing.Size(278, 24)
        Me.chkFolderAndSubfolders.TabIndex = 5
        Me.chkFolderAndSubfolders.TabStop = True
        Me.chkFolderAndSubfolders.Text = "Apply changes to this folder and its subfolders."
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(203, 191)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(283, 191)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        '
        'frmApplyChanges
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(371, 226)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkFolderAndSubfolders)
        Me.Controls.Add(Me.chkFolderOnly)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblDirectory)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmApplyChanges"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Confirm Permission Changes"
        Me.ResumeLayout(False)

    End Sub

End Class
