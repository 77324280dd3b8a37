<Global.System.ComponentModel.ToolboxItem(False)> _
Partial Class ctrlAssetDrives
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.colFileSystem = New System.Windows.Forms.ColumnHeader
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.lstDrives = New FendeTix.MagnoListView
        Me.colFreeSpace = New System.Windows.Forms.ColumnHeader
        Me.colSize = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.SelectionItem3 = New FendeTix.SelectionItem
        Me.SelectionItem4 = New FendeTix.SelectionItem
        Me.SelectionItem5 = New FendeTix.SelectionItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CtrlAssetDivider1 = New ctrlAssetDivider
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 100
        '
        'colFileSystem
        '
        Me.colFileSystem.Text = "File System"
        Me.colFileSystem.Width = 100
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 100
        '
        'lstDrives
        '
        Me.lstDrives.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDrives.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colType, Me.colFileSystem, Me.colFreeSpace, Me.colSize})
        Me.lstDrives.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstDrives.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstDrives.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstDrives.CurrentControlItems.Add(Me.SelectionItem4)
        Me.lstDrives.CurrentControlItems.Add(Me.SelectionItem5)
        Me.lstDrives.CurrentIsDoubleClick = True
        Me.lstDrives.FullRowSelect = True
        Me.lstDrives.Location = New System.Drawing.Point(1, 58)
        Me.lstDrives.Name = "lstDrives"
        Me.lstDrives.Size = New System.Drawing.Size(549, 246)
        Me.lstDrives.SmallImageList = Me.ImageList1
        Me.lstDrives.TabIndex = 11
        Me.lstDrives.View = System.Windows.Forms.View.Details
        '
        'colFreeSpace
        '
        Me.colFreeSpace.Text = "Free Space"
        Me.colFreeSpace.Width = 100
        '
        'colSize
        '
        Me.colSize.Text = "Size"
        Me.colSize.Width = 100
        '
        'SelectionItem1
        '
        Me.SelectionItem1.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'SelectionItem2
        '
        Me.SelectionItem2.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'SelectionItem3
        '
        Me.SelectionItem3.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'SelectionItem4
        '
        Me.SelectionItem4.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'SelectionItem5
        '
        Me.SelectionItem5.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(552, 23)
        Me.CtrlAssetDivider1.TabIndex = 10
        Me.CtrlAssetDivider1.Title = "Drives"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(1, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(550, 27)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Double-click a field in the list below to modify its value.  To remove an item, select it, and then press Delete on your keyboard."
        '
        'ctrlAssetDrives
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstDrives)
        Me.Name = "ctrlAssetDrives"
        Me.Size = New System.Drawing.Size(552, 305)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents SelectionItem1 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem2 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem3 As FendeTix.SelectionItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CtrlAssetDivider1 As ctrlAssetDivider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFileSystem As System.Windows.Forms.ColumnHeader
    Friend WithEvents colFreeSpace As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstDrives As FendeTix.MagnoListView
    Friend WithEvents SelectionItem4 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem5 As FendeTix.SelectionItem
End Class
