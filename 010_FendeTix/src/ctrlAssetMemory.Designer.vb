Partial Class ctrlAssetMemory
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

    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents lblPageFile As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblFreeVirtualMemory As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblTotalVirtualMemory As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblFreePhysicalMemory As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents lblTotalPhysicalMemory As FendeTix.ctrlAssetDefinitionControl
    Friend WithEvents CtrlAssetDivider2 As FendeTix.ctrlAssetDivider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        lblPageFile = New FendeTix.ctrlAssetDefinitionControl
        lblFreeVirtualMemory = New FendeTix.ctrlAssetDefinitionControl
        lblTotalVirtualMemory = New FendeTix.ctrlAssetDefinitionControl
        lblFreePhysicalMemory = New FendeTix.ctrlAssetDefinitionControl
        lblTotalPhysicalMemory = New FendeTix.ctrlAssetDefinitionControl
        CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        CtrlAssetDivider2 = New FendeTix.ctrlAssetDivider
        Me.SuspendLayout()
        '
        'lblPageFile
        '
        lblPageFile.ControlLabel = "Page File:"
        lblPageFile.ControlValue = ""
        lblPageFile.Dock = System.Windows.Forms.DockStyle.Top
        lblPageFile.Location = New System.Drawing.Point(0, 146)
        lblPageFile.Name = "lblPageFile"
        lblPageFile.Size = New System.Drawing.Size(378, 25)
        lblPageFile.TabIndex = 13
        '
        'lblFreeVirtualMemory
        '
        lblFreeVirtualMemory.ControlLabel = "Free Virtual Memory"
        lblFreeVirtualMemory.ControlValue = ""
        lblFreeVirtualMemory.Dock = System.Windows.Forms.DockStyle.Top
        lblFreeVirtualMemory.Location = New System.Drawing.Point(0, 96)
        lblFreeVirtualMemory.Name = "lblFreeVirtualMemory"
        lblFreeVirtualMemory.Size = New System.Drawing.Size(378, 25)
        lblFreeVirtualMemory.TabIndex = 11
        '
        'lblTotalVirtualMemory
        '
        lblTotalVirtualMemory.ControlLabel = "Total Virtual Memory:"
        lblTotalVirtualMemory.ControlValue = ""
        lblTotalVirtualMemory.Dock = System.Windows.Forms.DockStyle.Top
        lblTotalVirtualMemory.Location = New System.Drawing.Point(0, 121)
        lblTotalVirtualMemory.Name = "lblTotalVirtualMemory"
        lblTotalVirtualMemory.Size = New System.Drawing.Size(378, 25)
        lblTotalVirtualMemory.TabIndex = 12
        '
        'lblFreePhysicalMemory
        '
        lblFreePhysicalMemory.ControlLabel = "Free Physical Memory:"
        lblFreePhysicalMemory.ControlValue = ""
        lblFreePhysicalMemory.Dock = System.Windows.Forms.DockStyle.Top
        lblFreePhysicalMemory.Location = New System.Drawing.Point(0, 48)
        lblFreePhysicalMemory.Name = "lblFreePhysicalMemory"
        lblFreePhysicalMemory.Size = New System.Drawing.Size(378, 25)
        lblFreePhysicalMemory.TabIndex = 10
        '
        'lblTotalPhysicalMemory
        '
        lblTotalPhysicalMemory.ControlLabel = "Total Physical Memory:"
        lblTotalPhysicalMemory.ControlValue = ""
        lblTotalPhysicalMemory.Dock = System.Windows.Forms.DockStyle.Top
        lblTotalPhysicalMemory.Location = New System.Drawing.Point(0, 23)
        lblTotalPhysicalMemory.Name = "lblTotalPhysicalMemory"
        lblTotalPhysicalMemory.Size = New System.Drawing.Size(378, 25)
        lblTotalPhysicalMemory.TabIndex = 9
        '
        'CtrlAssetDivider1
        '
        CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        CtrlAssetDivider1.Size = New System.Drawing.Size(378, 23)
        CtrlAssetDivider1.TabIndex = 17
        CtrlAssetDivider1.Title = "RAM"
        '
        'CtrlAssetDivider2
        '
        CtrlAssetDivider2.Dock = System.Windows.Forms.DockStyle.Top
        CtrlAssetDivider2.Location = New System.Drawing.Point(0, 73)
        CtrlAssetDivider2.Name = "CtrlAssetDivider2"
        CtrlAssetDivider2.Size = New System.Drawing.Size(378, 23)
        CtrlAssetDivider2.TabIndex = 18
        CtrlAssetDivider2.Title = "Virtual Memory"
        '
        'ctrlAssetMemory
        '
        Me.AutoScroll = True
        Me.Controls.Add(lblPageFile)
        Me.Controls.Add(lblTotalVirtualMemory)
        Me.Controls.Add(lblFreeVirtualMemory)
        Me.Controls.Add(CtrlAssetDivider2)
        Me.Controls.Add(lblFreePhysicalMemory)
        Me.Controls.Add(lblTotalPhysicalMemory)
        Me.Controls.Add(CtrlAssetDivider1)
        Me.Name = "ctrlAssetMemory"
        Me.Size = New System.Drawing.Size(378, 205)
        Me.ResumeLayout(False)

    End Sub
End Class
