<System.ComponentModel.ToolboxItem(False)> _
Partial Class ctrlAssetProcessors
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents lstProcessors As FendeTix.MagnoListView
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colArchitecture As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClockSpeed As System.Windows.Forms.ColumnHeader
    Friend WithEvents SelectionItem1 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem2 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem3 As FendeTix.SelectionItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        Me.lstProcessors = New FendeTix.MagnoListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colArchitecture = New System.Windows.Forms.ColumnHeader
        Me.colClockSpeed = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.SelectionItem3 = New FendeTix.SelectionItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(552, 23)
        Me.CtrlAssetDivider1.TabIndex = 1
        Me.CtrlAssetDivider1.Title = "Processors"
        '
        'lstProcessors
        '
        Me.lstProcessors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProcessors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colArchitecture, Me.colClockSpeed})
        Me.lstProcessors.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstProcessors.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstProcessors.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstProcessors.CurrentIsDoubleClick = True
        Me.lstProcessors.FullRowSelect = True
        Me.lstProcessors.Location = New System.Drawing.Point(1, 58)
        Me.lstProcessors.Name = "lstProcessors"
        Me.lstProcessors.Size = New System.Drawing.Size(549, 246)
        Me.lstProcessors.SmallImageList = Me.ImageList1
        Me.lstProcessors.TabIndex = 8
        Me.lstProcessors.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 200
        '
        'colArchitecture
        '
        Me.colArchitecture.Text = "Architecture"
        Me.colArchitecture.Width = 150
        '
        'colClockSpeed
        '
        Me.colClockSpeed.Text = "Clock Speed"
        Me.colClockSpeed.Width = 100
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
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(1, 20)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(1, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(550, 27)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Double-click a field in the list below to modify its value.  To remove an item, s" & _
            "elect it, and then press Delete on your keyboard."
        '
        'ctrlAssetProcessors
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstProcessors)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Name = "ctrlAssetProcessors"
        Me.Size = New System.Drawing.Size(552, 305)
        Me.ResumeLayout(False)

    End Sub

End Class
