<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MagnoToolbar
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

    Friend WithEvents lstImages16 As System.Windows.Forms.ImageList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        Me.Name = "MagnoToolbar"
        Me.Size = New System.Drawing.Size(982, 37)
    End Sub

End Class
