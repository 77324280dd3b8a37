<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlProgBarLeft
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

    Friend WithEvents progMain As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.progMain = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'progMain
        '
        Me.progMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.progMain.Location = New System.Drawing.Point(0, 0)
        Me.progMain.Name = "progMain"
        Me.progMain.Size = New System.Drawing.Size(16, 22)
        Me.progMain.TabIndex = 1
        '
        'ctrlProgBarLeft
        '
        Me.Controls.Add(Me.progMain)
        Me.Name = "ctrlProgBarLeft"
        Me.Size = New System.Drawing.Size(13, 23)
        Me.ResumeLayout(False)

    End Sub

End Class
