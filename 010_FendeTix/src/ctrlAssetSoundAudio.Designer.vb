<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class ctrlAssetSoundAudio
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblName As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New FendeTix.ctrlAssetDefinitionControl()
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.ControlLabel = "Sound Card:"
        Me.lblName.ControlValue = ""
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblName.Location = New System.Drawing.Point(0, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(541, 25)
        Me.lblName.TabIndex = 25
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(541, 23)
        Me.CtrlAssetDivider1.TabIndex = 26
        Me.CtrlAssetDivider1.Title = "Sound && Audio"
        '
        'ctrlAssetSoundAudio
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Name = "ctrlAssetSoundAudio"
        Me.Size = New System.Drawing.Size(541, 255)
        Me.ResumeLayout(False)

    End Sub
End Class
