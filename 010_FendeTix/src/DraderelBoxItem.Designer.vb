<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelBoxItem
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ctxt = New System.Windows.Forms.ContextMenu
        Me.mnuAdd = New System.Windows.Forms.MenuItem
        '
        'ctxt
        '
        Me.ctxt.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdd})
        '
        'mnuAdd
        '
        Me.mnuAdd.DefaultItem = True
        Me.mnuAdd.Index = 0
        Me.mnuAdd.Text = "Lookup"
        '
        'DraderelBoxItem
        '
        Me.ContextMenu = Me.ctxt
        Me.Name = "DraderelBoxItem"
        Me.Size = New System.Drawing.Size(597, 20)

    End Sub
    Friend WithEvents ctxt As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAdd As System.Windows.Forms.MenuItem
End Class
