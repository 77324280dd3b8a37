<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportAuthentication
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtUsername As System.Windows.Forms.TextBox
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents btnOK As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmImportAuthentication))
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.chkPassword = New System.Windows.Forms.CheckBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtUsername = New System.Windows.Forms.TextBox
		Me.txtPassword = New System.Windows.Forms.TextBox
		Me.btnOK = New System.Windows.Forms.Button
		Me.btnCancel = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(7, 8)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
		Me.PictureBox1.TabIndex = 0
		Me.PictureBox1.TabStop = False
		'
		'chkPassword
		'
		Me.chkPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chkPassword.Location = New System.Drawing.Point(53, 10)
		Me.chkPassword.Name = "chkPassword"
		Me.chkPassword.Size = New System.Drawing.Size(252, 28)
		Me.chkPassword.TabIndex = 1
		Me.chkPassword.Text = "This database requires a username and password"
		'
		'Label1
		'
		Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label1.Location = New System.Drawing.Point(7, 53)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(68, 15)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Username:"
		'
		'Label2
		'
		Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.Label2.Location = New System.Drawing.Point(7, 82)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(68, 15)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Password:"
		'
		'txtUsername
		'
		Me.txtUsername.Enabled = False
		Me.txtUsername.Location = New System.Drawing.Point(81, 50)
		Me.txtUsername.Name = "txtUsername"
		Me.txtUsername.Size = New System.Drawing.Size(222, 20)
		Me.txtUsername.TabIndex = 4
		Me.txtUsername.Text = "admin"
		'
		'txtPassword
		'
		Me.txtPassword.Enabled = False
		Me.txtPassword.Location = New System.Drawing.Point(81, 79)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPassword.Size = New System.Drawing.Size(222, 20)
		Me.txtPassword.TabIndex = 5
		Me.txtPassword.Text = ""
		'
		'btnOK
		'
		Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnOK.Location = New System.Drawing.Point(146, 114)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.TabIndex = 6
		Me.btnOK.Text = "&OK"
		'
		'btnCancel
		'
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.btnCancel.Location = New System.Drawing.Point(228, 114)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.TabIndex = 7
		Me.btnCancel.Text = "&Cancel"
		'
		'frmImportAuthentication
		'
		Me.AcceptButton = Me.btnOK
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(317, 153)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.txtPassword)
		Me.Controls.Add(Me.txtUsername)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.chkPassword)
		Me.Controls.Add(Me.PictureBox1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmImportAuthentication"
		Me.ShowInTaskbar = False
		Me.Text = "Database Authentication"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents chkPassword As System.Windows.Forms.CheckBox
End Class
