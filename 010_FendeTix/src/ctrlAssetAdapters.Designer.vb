<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlAssetAdapters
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
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.colManufacturer = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SelectionItem3 = New FendeTix.SelectionItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstAdapters = New FendeTix.MagnoListView
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colType = New System.Windows.Forms.ColumnHeader
        Me.colMACaddress = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem4 = New FendeTix.SelectionItem
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        Me.SuspendLayout()
        '
        'SelectionItem1
        '
        Me.SelectionItem1.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'colManufacturer
        '
        Me.colManufacturer.Text = "Manufacturer"
        Me.colManufacturer.Width = 100
        '
        'SelectionItem2
        '
        Me.SelectionItem2.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(1, 20)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SelectionItem3
        '
        Me.SelectionItem3.ItemType = FendeTix.SelectionItemType.TextBox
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
        'lstAdapters
        '
        Me.lstAdapters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAdapters.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colType, Me.colManufacturer, Me.colMACaddress})
        Me.lstAdapters.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstAdapters.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstAdapters.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstAdapters.CurrentControlItems.Add(Me.SelectionItem4)
        Me.lstAdapters.CurrentIsDoubleClick = True
        Me.lstAdapters.FullRowSelect = True
        Me.lstAdapters.Location = New System.Drawing.Point(1, 58)
        Me.lstAdapters.Name = "lstAdapters"
        Me.lstAdapters.Size = New System.Drawing.Size(549, 246)
        Me.lstAdapters.SmallImageList = Me.ImageList1
        Me.lstAdapters.TabIndex = 11
        Me.lstAdapters.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 150
        '
        'colType
        '
        Me.colType.Text = "Type"
        Me.colType.Width = 100
        '
        'colMACaddress
        '
        Me.colMACaddress.Text = "MAC Address"
        Me.colMACaddress.Width = 125
        '
        'SelectionItem4
        '
        Me.SelectionItem4.ItemType = FendeTix.SelectionItemType.TextBox
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(552, 23)
        Me.CtrlAssetDivider1.TabIndex = 10
        Me.CtrlAssetDivider1.Title = "Adapters"
        '
        'ctrlAssetAdapters
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.lstAdapters)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ctrlAssetAdapters"
        Me.Size = New System.Drawing.Size(552, 305)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SelectionItem1 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem2 As FendeTix.SelectionItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SelectionItem3 As FendeTix.SelectionItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents colManufacturer As System.Windows.Forms.ColumnHeader
    Friend WithEvents colType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colMACaddress As System.Windows.Forms.ColumnHeader
    Friend WithEvents SelectionItem4 As FendeTix.SelectionItem
    Friend WithEvents lstAdapters As FendeTix.MagnoListView
End Class
