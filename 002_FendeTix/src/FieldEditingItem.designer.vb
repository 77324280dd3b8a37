Imports System.ComponentModel

Partial Class FieldEditingItem
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents lblFieldName As System.Windows.Forms.Label

    'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblFieldName = New System.Windows.Forms.Label
		Me.chk1 = New System.Windows.Forms.CheckBox
		Me.chk2 = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		'
		'lblFieldName
		'
		Me.lblFieldName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblFieldName.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.lblFieldName.Location = New System.Drawing.Point(8, 4)
		Me.lblFieldName.Name = "lblFieldName"
		Me.lblFieldName.Size = New System.Drawing.Size(134, 24)
		Me.lblFieldName.TabIndex = 0
		Me.lblFieldName.Text = "[Field Name]"
		'
		'chk1
		'
		Me.chk1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chk1.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chk1.Location = New System.Drawing.Point(150, 3)
		Me.chk1.Name = "chk1"
		Me.chk1.Size = New System.Drawing.Size(16, 19)
		Me.chk1.TabIndex = 1
		'
		'chk2
		'
		Me.chk2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.chk2.Enabled = False
		Me.chk2.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.chk2.Location = New System.Drawing.Point(197, 3)
		Me.chk2.Name = "chk2"
		Me.chk2.Size = New System.Drawing.Size(16, 19)
		Me.chk2.TabIndex = 2
		'
		'FieldEditingItem
		'
		Me.BackColor = System.Drawing.SystemColors.Window
		Me.Controls.Add(Me.chk2)
		Me.Controls.Add(Me.chk1)
		Me.Controls.Add(Me.lblFieldName)
		Me.Name = "FieldEditingItem"
		Me.Size = New System.Drawing.Size(236, 29)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents chk1 As System.Windows.Forms.CheckBox
	Friend WithEvents chk2 As System.Windows.Forms.CheckBox

End Class
