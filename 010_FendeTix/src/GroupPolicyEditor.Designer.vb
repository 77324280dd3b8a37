<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GroupPolicyEditor
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      If disposing AndAlso components IsNot Nothing Then
         components.Dispose()
      End If
      MyBase.Dispose(disposing)
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   Friend WithEvents btnClose As System.Windows.Forms.Button
   Friend WithEvents GroupPolicyEditorControl As FendeTix.GroupPolicyEditorControl

   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(GroupPolicyEditor))
      Me.btnClose = New System.Windows.Forms.Button
      Me.GroupPolicyEditorControl = New FendeTix.GroupPolicyEditorControl
      Me.SuspendLayout()
      '
      'btnClose
      '
      Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.btnClose.Location = New System.Drawing.Point(507, 374)
      Me.btnClose.Name = "btnClose"
      Me.btnClose.TabIndex = 5
      Me.btnClose.Text = "C&lose"
      '
      'GroupPolicyEditorControl
      '
      Me.GroupPolicyEditorControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.GroupPolicyEditorControl.CurrentSelectionMode = TheCurrentSelectionMode.Select
      Me.GroupPolicyEditorControl.Location = New System.Drawing.Point(0, 0)
      Me.GroupPolicyEditorControl.Name = "GroupPolicyEditorControl"
      Me.GroupPolicyEditorControl.Size = New System.Drawing.Size(594, 409)
      Me.GroupPolicyEditorControl.TabIndex = 6
      '
      'GroupPolicyEditor
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(591, 407)
      Me.Controls.Add(Me.btnClose)
      Me.Controls.Add(Me.GroupPolicyEditorControl)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "GroupPolicyEditor"
      Me.ShowInTaskbar = False
      Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
      Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
      Me.Text = "Group Policy Editor"
      Me.ResumeLayout(False)

   End Sub
End Class
