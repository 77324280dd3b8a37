Partial Class ctrlAssetMonitor
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblName As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        lblName = New FendeTix.ctrlAssetDefinitionControl
        CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        Me.SuspendLayout()
        '
        'lblName
        '
        lblName.ControlLabel = "Name:"
        lblName.ControlValue = ""
        lblName.Dock = System.Windows.Forms.DockStyle.Top
        lblName.Location = New System.Drawing.Point(0, 23)
        lblName.Name = "lblName"
        lblName.Size = New System.Drawing.Size(424, 25)
        lblName.TabIndex = 22
        '
        'CtrlAssetDivider1
        '
        CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        CtrlAssetDivider1.Size = New System.Drawing.Size(424, 23)
        CtrlAssetDivider1.TabIndex = 24
        CtrlAssetDivider1.Title = "Monitor"
        '
        'ctrlAssetMonitor
        '
        Me.AutoScroll = True
        Me.Controls.Add(lblName)
        Me.Controls.Add(CtrlAssetDivider1)
        Me.Name = "ctrlAssetMonitor"
        Me.Size = New System.Drawing.Size(424, 217)
        Me.ResumeLayout(False)

    End Sub
End Class
