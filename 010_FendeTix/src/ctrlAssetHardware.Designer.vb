<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAssetHardware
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

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPrimaryOwner = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblPrimaryContactInformation = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblComputerName = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblDomain = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblModel = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblType = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblBios = New FendeTix.ctrlAssetDefinitionControl()
        Me.lblManufacturer = New FendeTix.ctrlAssetDefinitionControl()
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider()
        Me.SuspendLayout()
        '
        'lblPrimaryOwner
        '
        Me.lblPrimaryOwner.ControlLabel = "Primary Owner:"
        Me.lblPrimaryOwner.ControlValue = ""
        Me.lblPrimaryOwner.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrimaryOwner.Location = New System.Drawing.Point(0, 23)
        Me.lblPrimaryOwner.Name = "lblPrimaryOwner"
        Me.lblPrimaryOwner.Size = New System.Drawing.Size(526, 25)
        Me.lblPrimaryOwner.TabIndex = 0
        '
        'lblPrimaryContactInformation
        '
        Me.lblPrimaryContactInformation.ControlLabel = "Contact Information:"
        Me.lblPrimaryContactInformation.ControlValue = ""
        Me.lblPrimaryContactInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblPrimaryContactInformation.Location = New System.Drawing.Point(0, 48)
        Me.lblPrimaryContactInformation.Name = "lblPrimaryContactInformation"
        Me.lblPrimaryContactInformation.Size = New System.Drawing.Size(526, 25)
        Me.lblPrimaryContactInformation.TabIndex = 1
        '
        'lblComputerName
        '
        Me.lblComputerName.ControlLabel = "Computer Name:"
        Me.lblComputerName.ControlValue = ""
        Me.lblComputerName.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblComputerName.Location = New System.Drawing.Point(0, 73)
        Me.lblComputerName.Name = "lblComputerName"
        Me.lblComputerName.Size = New System.Drawing.Size(526, 25)
        Me.lblComputerName.TabIndex = 2
        '
        'lblDomain
        '
        Me.lblDomain.ControlLabel = "Domain:"
        Me.lblDomain.ControlValue = ""
        Me.lblDomain.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDomain.Location = New System.Drawing.Point(0, 98)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(526, 25)
        Me.lblDomain.TabIndex = 3
        '
        'lblModel
        '
        Me.lblModel.ControlLabel = "Model:"
        Me.lblModel.ControlValue = ""
        Me.lblModel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblModel.Location = New System.Drawing.Point(0, 123)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(526, 25)
        Me.lblModel.TabIndex = 4
        '
        'lblType
        '
        Me.lblType.ControlLabel = "Type:"
        Me.lblType.ControlValue = ""
        Me.lblType.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblType.Location = New System.Drawing.Point(0, 148)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(526, 25)
        Me.lblType.TabIndex = 5
        '
        'lblBios
        '
        Me.lblBios.ControlLabel = "BIOS:"
        Me.lblBios.ControlValue = ""
        Me.lblBios.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBios.Location = New System.Drawing.Point(0, 173)
        Me.lblBios.Name = "lblBios"
        Me.lblBios.Size = New System.Drawing.Size(526, 25)
        Me.lblBios.TabIndex = 6
        '
        'lblManufacturer
        '
        Me.lblManufacturer.ControlLabel = "Manufacturer:"
        Me.lblManufacturer.ControlValue = ""
        Me.lblManufacturer.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblManufacturer.Location = New System.Drawing.Point(0, 198)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(526, 25)
        Me.lblManufacturer.TabIndex = 7
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(526, 23)
        Me.CtrlAssetDivider1.TabIndex = 8
        Me.CtrlAssetDivider1.Title = "Computer"
        '
        'ctrlAssetHardware
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.lblBios)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.lblComputerName)
        Me.Controls.Add(Me.lblPrimaryContactInformation)
        Me.Controls.Add(Me.lblPrimaryOwner)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Name = "ctrlAssetHardware"
        Me.Size = New System.Drawing.Size(526, 262)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblPrimaryOwner As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblPrimaryContactInformation As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblComputerName As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblDomain As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblModel As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblType As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblBios As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblManufacturer As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
End Class
