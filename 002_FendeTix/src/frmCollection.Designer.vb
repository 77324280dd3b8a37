#If TARGET_DB <> "INFORMIX" Then
Option Explicit On 
Option Strict On
#End If
Partial Class  frmCollection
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
  
	Friend WithEvents lstItems As System.Windows.Forms.ListBox
	Friend WithEvents btnSelect As System.Windows.Forms.Button
	Friend WithEvents btnCancel As System.Windows.Forms.Button
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtFilter As System.Windows.Forms.TextBox
 'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerStepThrough()>  _
	Private Sub InitializeComponent()
    Me.lstItems = New System.Windows.Forms.ListBox()
    Me.btnSelect = New System.Windows.Forms.Button()
    Me.btnCancel = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.txtFilter = New System.Windows.Forms.TextBox()
    Me.SuspendLayout()
    '
    'lstItems
    '
    Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lstItems.Location = New System.Drawing.Point(7, 37)
    Me.lstItems.Name = "lstItems"
    Me.lstItems.Size = New System.Drawing.Size(377, 407)
    Me.lstItems.Sorted = True
    Me.lstItems.TabIndex = 0
    '
    'btnSelect
    '
    Me.btnSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSelect.Location = New System.Drawing.Point(228, 452)
    Me.btnSelect.Name = "btnSelect"
    Me.btnSelect.TabIndex = 1
    Me.btnSelect.Text = "&Select"
    '
    'btnCancel
    '
    Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.btnCancel.Location = New System.Drawing.Point(309, 452)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.TabIndex = 2
    Me.btnCancel.Text = "&Cancel"
    '
    'Label1
    '
    Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
    Me.Label1.Location = New System.Drawing.Point(7, 11)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(100, 19)
    Me.Label1.TabIndex = 3
    Me.Label1.Text = "Filter:"
    '
    'txtFilter
    '
    Me.txtFilter.Location = New System.Drawing.Point(57, 8)
    Me.txtFilter.Name = "txtFilter"
    Me.txtFilter.Size = New System.Drawing.Size(327, 20)
    Me.txtFilter.TabIndex = 4
    Me.txtFilter.Text = ""
    '
    'frmCollection
    '
    Me.AcceptButton = Me.btnSelect
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.CancelButton = Me.btnCancel
    Me.ClientSize = New System.Drawing.Size(391, 484)
    Me.Controls.Add(Me.txtFilter)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnSelect)
    Me.Controls.Add(Me.lstItems)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCollection"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Select Criteria..."
    Me.ResumeLayout(False)

	End Sub

End Class
