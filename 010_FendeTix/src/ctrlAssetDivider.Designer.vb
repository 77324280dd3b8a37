Partial Class ctrlAssetDivider
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDivider As FendeTix.ctrlTextSeparator
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDivider = New FendeTix.ctrlTextSeparator()
        Me.SuspendLayout()
        '
        'lblDivider
        '
        Me.lblDivider.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDivider.Location = New System.Drawing.Point(0, 0)
        Me.lblDivider.Name = "lblDivider"
        Me.lblDivider.SeparatorText = "Divider"
        Me.lblDivider.Size = New System.Drawing.Size(499, 16)
        Me.lblDivider.TabIndex = 0
        '
        'ctrlAssetDivider
        '
        Me.Controls.Add(Me.lblDivider)
        Me.Name = "ctrlAssetDivider"
        Me.Size = New System.Drawing.Size(499, 23)
        Me.ResumeLayout(False)

    End Sub
End Class
