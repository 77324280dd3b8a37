<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MagnoUpDown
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

    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtData = New System.Windows.Forms.TextBox
        Me.MagnoUp1 = New FendeTix.MagnoUp
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.SuspendLayout()
        '
        'txtData
        '
        Me.txtData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtData.Location = New System.Drawing.Point(0, 0)
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(212, 21)
        Me.txtData.TabIndex = 2
        Me.txtData.Text = ""
        '
        'MagnoUp1
        '
        Me.MagnoUp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoUp1.Location = New System.Drawing.Point(193, 3)
        Me.MagnoUp1.Name = "MagnoUp1"
        Me.MagnoUp1.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUp1.TabIndex = 3
        '
        'MagnoUpDown
        '
        Me.Controls.Add(Me.MagnoUp1)
        Me.Controls.Add(Me.txtData)
        Me.Name = "MagnoUpDown"
        Me.Size = New System.Drawing.Size(212, 21)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MagnoUp1 As MagnoUp
End Class
