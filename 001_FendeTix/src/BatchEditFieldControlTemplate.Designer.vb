<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchEditFieldControlTemplate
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

    Friend WithEvents chkFieldName As System.Windows.Forms.CheckBox
    Friend WithEvents FieldControl As FendeTix.FieldControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FieldControl = New FendeTix.FieldControl
        Me.chkFieldName = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'FieldControl
        '
        Me.FieldControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldControl.CurrentControlValue = Nothing
        Me.FieldControl.CurrentFieldDefinition = Nothing
        Me.FieldControl.Enabled = False
        Me.FieldControl.Location = New System.Drawing.Point(20, 21)
        Me.FieldControl.Name = "FieldControl"
        Me.FieldControl.ShowLabel = False
        Me.FieldControl.ShowLabelOnSide = False
        Me.FieldControl.ShowRelatedCommands = False
        Me.FieldControl.Size = New System.Drawing.Size(477, 34)
        Me.FieldControl.TabIndex = 0
        '
        'chkFieldName
        '
        Me.chkFieldName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkFieldName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFieldName.Location = New System.Drawing.Point(6, 2)
        Me.chkFieldName.Name = "chkFieldName"
        Me.chkFieldName.Size = New System.Drawing.Size(493, 24)
        Me.chkFieldName.TabIndex = 1
        Me.chkFieldName.Text = "CheckBox1"
        '
        'BatchEditFieldControlTemplate
        '
        Me.Controls.Add(Me.chkFieldName)
        Me.Controls.Add(Me.FieldControl)
        Me.Name = "BatchEditFieldControlTemplate"
        Me.Size = New System.Drawing.Size(506, 55)
        Me.ResumeLayout(False)

    End Sub

End Class
