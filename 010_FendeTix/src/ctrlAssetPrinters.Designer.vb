<System.ComponentModel.ToolboxItem(False)> _
Partial Class ctrlAssetPrinters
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
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents colName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstPrinters As FendeTix.MagnoListView
    Friend WithEvents SelectionItem1 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem2 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem3 As FendeTix.SelectionItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlAssetDivider1 As FendeTix.ctrlAssetDivider
    Friend WithEvents colPort As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDefault As System.Windows.Forms.ColumnHeader
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.lstPrinters = New FendeTix.MagnoListView
        Me.colPort = New System.Windows.Forms.ColumnHeader
        Me.colDefault = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.SelectionItem3 = New FendeTix.SelectionItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlAssetDivider1 = New FendeTix.ctrlAssetDivider
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(1, 20)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 150
        '
        'lstPrinters
        '
        Me.lstPrinters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPrinters.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colPort, Me.colDefault})
        Me.lstPrinters.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstPrinters.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstPrinters.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstPrinters.CurrentIsDoubleClick = True
        Me.lstPrinters.FullRowSelect = True
        Me.lstPrinters.Location = New System.Drawing.Point(1, 58)
        Me.lstPrinters.Name = "lstPrinters"
        Me.lstPrinters.Size = New System.Drawing.Size(549, 246)
        Me.lstPrinters.SmallImageList = Me.ImageList1
        Me.lstPrinters.TabIndex = 14
        Me.lstPrinters.View = System.Windows.Forms.View.Details
        '
        'colPort
        '
        Me.colPort.Text = "Port"
        Me.colPort.Width = 100
        '
        'colDefault
        '
        Me.colDefault.Text = "Default Printer"
        Me.colDefault.Width = 100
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
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(1, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(550, 27)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Double-click a field in the list below to modify its value.  To remove an item, s" & _
            "elect it, and then press Delete on your keyboard."
        '
        'CtrlAssetDivider1
        '
        Me.CtrlAssetDivider1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlAssetDivider1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlAssetDivider1.Name = "CtrlAssetDivider1"
        Me.CtrlAssetDivider1.Size = New System.Drawing.Size(552, 23)
        Me.CtrlAssetDivider1.TabIndex = 13
        Me.CtrlAssetDivider1.Title = "Printers"
        '
        'ctrlAssetPrinters
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CtrlAssetDivider1)
        Me.Controls.Add(Me.lstPrinters)
        Me.Name = "ctrlAssetPrinters"
        Me.Size = New System.Drawing.Size(552, 305)
        Me.ResumeLayout(False)

    End Sub

End Class
