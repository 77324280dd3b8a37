<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class ctrlAssetVideo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents lblName As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblVideoProcessor As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblVideoMemory As FendeTix.ctrlAssetDefinitionControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVideoProcessor = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblVideoMemory = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblName = New FendeTix.ctrlAssetDefinitionControl()
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider()
        Me.SuspendLayout()
        '
        'lblVideoProcessor
        '
        Me.lblVideoProcessor.ControlLabel = "Video Processor:"
        Me.lblVideoProcessor.ControlValue = ""
        Me.lblVideoProcessor.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblVideoProcessor.Location = New System.Drawing.Point(0, 73)
        Me.lblVideoProcessor.Name = "lblVideoProcessor"
        Me.lblVideoProcessor.Size = New System.Drawing.Size(501, 25)
        Me.lblVideoProcessor.TabIndex = 11
        '
        'lblVideoMemory
        '
        Me.lblVideoMemory.ControlLabel = "Video Memory:"
        Me.lblVideoMemory.ControlValue = ""
        Me.lblVideoMemory.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblVideoMemory.Location = New System.Drawing.Point(0, 48)
        Me.lblVideoMemory.Name = "lblVideoMemory"
        Me.lblVideoMemory.Size = New System.Drawing.Size(501, 25)
        Me.lblVideoMemory.TabIndex = 10
        '
        'lblName
        '
        Me.lblName.ControlLabel = "Name:"
        Me.lblName.ControlValue = ""
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblName.Location = New System.Drawing.Point(0, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(501, 25)
        Me.lblName.TabIndex = 9
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(501, 23)
        Me.CtrlAssetDivider1.TabIndex = 17
        Me.CtrlAssetDivider1.Title = "Video"
        '
        'ctrlAssetVideo
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.lblVideoProcessor)
        Me.Controls.Add(Me.lblVideoMemory)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Name = "ctrlAssetVideo"
        Me.Size = New System.Drawing.Size(501, 272)
        Me.ResumeLayout(False)

    End Sub
End Class
