<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelProgressCool
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DraderelProgressCoolItem5 As FendeTix.DraderelProgressCoolItem
    Friend WithEvents DraderelProgressCoolItem4 As FendeTix.DraderelProgressCoolItem
    Friend WithEvents DraderelProgressCoolItem3 As FendeTix.DraderelProgressCoolItem
    Friend WithEvents DraderelProgressCoolItem2 As FendeTix.DraderelProgressCoolItem
    Friend WithEvents DraderelProgressCoolItem1 As FendeTix.DraderelProgressCoolItem

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents imgTimer As System.Windows.Forms.Timer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DraderelProgressCoolItem5 = New FendeTix.DraderelProgressCoolItem()
        Me.DraderelProgressCoolItem4 = New FendeTix.DraderelProgressCoolItem()
        Me.DraderelProgressCoolItem3 = New FendeTix.DraderelProgressCoolItem()
        Me.DraderelProgressCoolItem2 = New FendeTix.DraderelProgressCoolItem()
        Me.DraderelProgressCoolItem1 = New FendeTix.DraderelProgressCoolItem()
        Me.imgTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'DraderelProgressCoolItem5
        '
        Me.DraderelProgressCoolItem5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCoolItem5.CurrentlyEnabled = True
        Me.DraderelProgressCoolItem5.CurrentStep = 0
        Me.DraderelProgressCoolItem5.Location = New System.Drawing.Point(112, 10)
        Me.DraderelProgressCoolItem5.Name = "DraderelProgressCoolItem5"
        Me.DraderelProgressCoolItem5.Size = New System.Drawing.Size(24, 24)
        Me.DraderelProgressCoolItem5.TabIndex = 9
        '
        'DraderelProgressCoolItem4
        '
        Me.DraderelProgressCoolItem4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCoolItem4.CurrentlyEnabled = True
        Me.DraderelProgressCoolItem4.CurrentStep = 0
        Me.DraderelProgressCoolItem4.Location = New System.Drawing.Point(87, 10)
        Me.DraderelProgressCoolItem4.Name = "DraderelProgressCoolItem4"
        Me.DraderelProgressCoolItem4.Size = New System.Drawing.Size(24, 24)
        Me.DraderelProgressCoolItem4.TabIndex = 8
        '
        'DraderelProgressCoolItem3
        '
        Me.DraderelProgressCoolItem3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCoolItem3.CurrentlyEnabled = True
        Me.DraderelProgressCoolItem3.CurrentStep = 0
        Me.DraderelProgressCoolItem3.Location = New System.Drawing.Point(62, 10)
        Me.DraderelProgressCoolItem3.Name = "DraderelProgressCoolItem3"
        Me.DraderelProgressCoolItem3.Size = New System.Drawing.Size(24, 24)
        Me.DraderelProgressCoolItem3.TabIndex = 7
        '
        'DraderelProgressCoolItem2
        '
        Me.DraderelProgressCoolItem2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCoolItem2.CurrentlyEnabled = True
        Me.DraderelProgressCoolItem2.CurrentStep = 0
        Me.DraderelProgressCoolItem2.Location = New System.Drawing.Point(37, 10)
        Me.DraderelProgressCoolItem2.Name = "DraderelProgressCoolItem2"
        Me.DraderelProgressCoolItem2.Size = New System.Drawing.Size(24, 24)
        Me.DraderelProgressCoolItem2.TabIndex = 6
        '
        'DraderelProgressCoolItem1
        '
        Me.DraderelProgressCoolItem1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCoolItem1.CurrentlyEnabled = True
        Me.DraderelProgressCoolItem1.CurrentStep = 0
        Me.DraderelProgressCoolItem1.Location = New System.Drawing.Point(12, 10)
        Me.DraderelProgressCoolItem1.Name = "DraderelProgressCoolItem1"
        Me.DraderelProgressCoolItem1.Size = New System.Drawing.Size(24, 24)
        Me.DraderelProgressCoolItem1.TabIndex = 5
        '
        'imgTimer
        '
        '
        'DraderelProgressCool
        '
        Me.Controls.Add(Me.DraderelProgressCoolItem5)
        Me.Controls.Add(Me.DraderelProgressCoolItem4)
        Me.Controls.Add(Me.DraderelProgressCoolItem3)
        Me.Controls.Add(Me.DraderelProgressCoolItem2)
        Me.Controls.Add(Me.DraderelProgressCoolItem1)
        Me.Name = "DraderelProgressCool"
        Me.Size = New System.Drawing.Size(149, 45)
        Me.ResumeLayout(False)

    End Sub

End Class
