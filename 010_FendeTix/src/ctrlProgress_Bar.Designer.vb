<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlProgress_Bar
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents progMain As System.Windows.Forms.ProgressBar

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.progMain = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'progMain
        '
        Me.progMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progMain.Location = New System.Drawing.Point(-3, -1)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(165, 22)
        Me.progMain.TabIndex = 4
        Me.progMain.Value = 100
        '
        'ctrlProgress_Bar
        '
        Me.Controls.Add(Me.progMain)
        Me.Name = "ctrlProgress_Bar"
        Me.Size = New System.Drawing.Size(155, 20)
        Me.ResumeLayout(False)

    End Sub

End Class
