<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelProgressCoolItem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents imgItem As System.Windows.Forms.PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents imgTimer As System.Windows.Forms.Timer
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem3 As FendeTix.Components.ImageItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DraderelProgressCoolItem))
        Me.imgItem = New System.Windows.Forms.PictureBox()
        Me.imgContainer = New FendeTix.Components.ImageContainer()
        Me.ImageItem1 = New FendeTix.Components.ImageItem()
        Me.ImageItem2 = New FendeTix.Components.ImageItem()
        Me.ImageItem3 = New FendeTix.Components.ImageItem()
        Me.imgTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'imgItem
        '
        Me.imgItem.Location = New System.Drawing.Point(0, 0)
        Me.imgItem.Name = "imgItem"
        Me.imgItem.Size = New System.Drawing.Size(24, 24)
        Me.imgItem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgItem.TabIndex = 0
        Me.imgItem.TabStop = False
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.ImageItem1)
        Me.imgContainer.ImageItems.Add(Me.ImageItem2)
        Me.imgContainer.ImageItems.Add(Me.ImageItem3)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = Nothing
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = False
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = Nothing
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = False
        '
        'ImageItem3
        '
        Me.ImageItem3.ItemAlternativeImage = Nothing
        Me.ImageItem3.ItemImage = CType(resources.GetObject("ImageItem3.ItemImage"), System.Drawing.Image)
        Me.ImageItem3.ItemUseAlternative = False
        '
        'imgTimer
        '
        Me.imgTimer.Enabled = True
        Me.imgTimer.Interval = 250
        '
        'DraderelProgressCoolItem
        '
        Me.Controls.Add(Me.imgItem)
        Me.Name = "DraderelProgressCoolItem"
        Me.Size = New System.Drawing.Size(24, 24)
        Me.ResumeLayout(False)

    End Sub

End Class
