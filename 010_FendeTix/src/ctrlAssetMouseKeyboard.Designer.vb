Partial Class ctrlAssetMouseKeyboard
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        lblKeyboard = New FendeTix.ctrlAssetDefinitionControl
        lblMouse = New FendeTix.ctrlAssetDefinitionControl
        CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        Me.SuspendLayout()
        '
        'lblKeyboard
        '
        lblKeyboard.ControlLabel = "Keyboard:"
        lblKeyboard.ControlValue = ""
        lblKeyboard.Dock = System.Windows.Forms.DockStyle.Top
        lblKeyboard.Location = New System.Drawing.Point(0, 48)
        lblKeyboard.Name = "lblKeyboard"
        lblKeyboard.Size = New System.Drawing.Size(599, 25)
        lblKeyboard.TabIndex = 19
        '
        'lblMouse
        '
        lblMouse.ControlLabel = "Mouse:"
        lblMouse.ControlValue = ""
        lblMouse.Dock = System.Windows.Forms.DockStyle.Top
        lblMouse.Location = New System.Drawing.Point(0, 23)
        lblMouse.Name = "lblMouse"
        lblMouse.Size = New System.Drawing.Size(599, 25)
        lblMouse.TabIndex = 18
        '
        'CtrlAssetDivider1
        '
        CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        CtrlAssetDivider1.Size = New System.Drawing.Size(599, 23)
        CtrlAssetDivider1.TabIndex = 21
        CtrlAssetDivider1.Title = "Mouse && Keyboard"
        '
        'ctrlAssetMouseKeyboard
        '
        Me.AutoScroll = True
        Me.Controls.Add(lblKeyboard)
        Me.Controls.Add(lblMouse)
        Me.Controls.Add(CtrlAssetDivider1)
        Me.Name = "ctrlAssetMouseKeyboard"
        Me.Size = New System.Drawing.Size(599, 292)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider

    Friend WithEvents lblKeyboard As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblMouse As FendeTix.ctrlAssetDefinitionControl

End Class
