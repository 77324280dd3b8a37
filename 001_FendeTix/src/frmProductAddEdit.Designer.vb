<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProductAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductAddEdit))
        Me.pnlMain = New FendeTix.MagnoPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstVendors = New FendeTix.MagnoListView
        Me.colVendor = New System.Windows.Forms.ColumnHeader
        Me.colPartNo = New System.Windows.Forms.ColumnHeader
        Me.colSupport = New System.Windows.Forms.ColumnHeader
        Me.colWarranty = New System.Windows.Forms.ColumnHeader
        Me.colPrice = New System.Windows.Forms.ColumnHeader
        Me.SelectionItem1 = New FendeTix.SelectionItem
        Me.SelectionItem2 = New FendeTix.SelectionItem
        Me.SelectionItem3 = New FendeTix.SelectionItem
        Me.SelectionItem4 = New FendeTix.SelectionItem
        Me.SelectionItem5 = New FendeTix.SelectionItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstProductType = New System.Windows.Forms.ComboBox
        Me.btnProductType = New FendeTix.DraderelButton
        Me.btnManufacturer = New FendeTix.DraderelButton
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.txtManufacturer = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtProductName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlSide = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.CtrlVerticalSeparator1 = New FendeTix.ctrlVerticalSeparator
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer
        Me.pnlMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSide.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.lstVendors)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.lstProductType)
        Me.pnlMain.Controls.Add(Me.btnProductType)
        Me.pnlMain.Controls.Add(Me.btnManufacturer)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlMain.Controls.Add(Me.txtManufacturer)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.txtProductName)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lblStatus)
        Me.pnlMain.Controls.Add(Me.PictureBox1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMain, "")
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelBottom = False
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.White
        Me.pnlMain.PanelEnableGlass = False
        Me.pnlMain.PanelEnableGlassFull = False
        Me.pnlMain.PanelEnableShadow = False
        Me.pnlMain.PanelRedrawLabels = False
        Me.pnlMain.PanelTop = Nothing
        Me.pnlMain.PanelUseGradient = False
        Me.pnlMain.Size = New System.Drawing.Size(575, 376)
        Me.pnlMain.TabIndex = 3
        '
        'Label4
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label4, "")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(17, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(535, 32)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "In the list view below, double click the field area which you would like to modify.  If you'd like to remove an item, select it, and then press Delete on your keyboard."
        '
        'lstVendors
        '
        Me.lstVendors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstVendors.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colVendor, Me.colPartNo, Me.colSupport, Me.colWarranty, Me.colPrice})
        Me.lstVendors.CurrentControlItems.Add(Me.SelectionItem1)
        Me.lstVendors.CurrentControlItems.Add(Me.SelectionItem2)
        Me.lstVendors.CurrentControlItems.Add(Me.SelectionItem3)
        Me.lstVendors.CurrentControlItems.Add(Me.SelectionItem4)
        Me.lstVendors.CurrentControlItems.Add(Me.SelectionItem5)
        Me.lstVendors.CurrentIsDoubleClick = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstVendors, "Products_Fields_Vendors")
        Me.lstVendors.FullRowSelect = True
        Me.lstVendors.GridLines = True
        Me.lstVendors.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstVendors.Location = New System.Drawing.Point(17, 245)
        Me.lstVendors.Name = "lstVendors"
        Me.lstVendors.Size = New System.Drawing.Size(538, 112)
        Me.lstVendors.SmallImageList = Me.ImageList1
        Me.lstVendors.TabIndex = 37
        Me.lstVendors.UseCompatibleStateImageBehavior = False
        Me.lstVendors.View = System.Windows.Forms.View.Details
        '
        'colVendor
        '
        Me.colVendor.Text = "Vendor(s)"
        Me.colVendor.Width = 150
        '
        'colPartNo
        '
        Me.colPartNo.Text = "Part No."
        '
        'colSupport
        '
        Me.colSupport.Text = "Support"
        Me.colSupport.Width = 100
        '
        'colWarranty
        '
        Me.colWarranty.Text = "Warranty"
        Me.colWarranty.Width = 100
        '
        'colPrice
        '
        Me.colPrice.Text = "Price"
        Me.colPrice.Width = 100
        '
        'SelectionItem1
        '
        Me.SelectionItem1.ItemItems = CType(resources.GetObject("SelectionItem1.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem1.ItemType = FendeTix.SelectionItemType.Standard
        '
        'SelectionItem2
        '
        Me.SelectionItem2.ItemItems = CType(resources.GetObject("SelectionItem2.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem2.ItemType = FendeTix.SelectionItemType.Text
        '
        'SelectionItem3
        '
        Me.SelectionItem3.ItemItems = CType(resources.GetObject("SelectionItem3.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem3.ItemType = FendeTix.SelectionItemType.Text
        '
        'SelectionItem4
        '
        Me.SelectionItem4.ItemItems = CType(resources.GetObject("SelectionItem4.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem4.ItemType = FendeTix.SelectionItemType.Text
        '
        'SelectionItem5
        '
        Me.SelectionItem5.ItemItems = CType(resources.GetObject("SelectionItem5.ItemItems"), System.Collections.ArrayList)
        Me.SelectionItem5.ItemType = FendeTix.SelectionItemType.Currency
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(1, 20)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(17, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 15)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Product Type:"
        '
        'lstProductType
        '
        Me.lstProductType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstProductType, "Products_Fields_Type")
        Me.lstProductType.Location = New System.Drawing.Point(116, 112)
        Me.lstProductType.Name = "lstProductType"
        Me.lstProductType.Size = New System.Drawing.Size(409, 21)
        Me.lstProductType.TabIndex = 35
        '
        'btnProductType
        '
        Me.btnProductType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProductType.ButtonImage = CType(resources.GetObject("btnProductType.ButtonImage"), System.Drawing.Image)
        Me.btnProductType.DropDown = False
        Me.btnProductType.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnProductType, "Products_Fields_Type")
        Me.btnProductType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProductType.Location = New System.Drawing.Point(529, 112)
        Me.btnProductType.Name = "btnProductType"
        Me.btnProductType.Size = New System.Drawing.Size(23, 20)
        Me.btnProductType.TabIndex = 34
        Me.btnProductType.Text = "..."
        '
        'btnManufacturer
        '
        Me.btnManufacturer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnManufacturer.BackColor = System.Drawing.Color.White
        Me.btnManufacturer.ButtonImage = CType(resources.GetObject("btnManufacturer.ButtonImage"), System.Drawing.Image)
        Me.btnManufacturer.DropDown = False
        Me.btnManufacturer.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnManufacturer, "Products_Fields_Manufacturer")
        Me.btnManufacturer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnManufacturer.Location = New System.Drawing.Point(529, 168)
        Me.btnManufacturer.Name = "btnManufacturer"
        Me.btnManufacturer.Size = New System.Drawing.Size(23, 20)
        Me.btnManufacturer.TabIndex = 31
        Me.btnManufacturer.Text = "..."
        Me.btnManufacturer.UseVisualStyleBackColor = False
        '
        'CtrlTextSeparator3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator3, "")
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(11, 59)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator3.SeparatorText = "General"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(547, 16)
        Me.CtrlTextSeparator3.TabIndex = 30
        '
        'CtrlTextSeparator2
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlTextSeparator2, "")
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 141)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator2.SeparatorText = "Advanced"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(547, 16)
        Me.CtrlTextSeparator2.TabIndex = 29
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtManufacturer, "Products_Fields_Manufacturer")
        Me.txtManufacturer.Location = New System.Drawing.Point(116, 168)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.ReadOnly = True
        Me.txtManufacturer.Size = New System.Drawing.Size(409, 20)
        Me.txtManufacturer.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label5, "")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(17, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Manufacturer:"
        '
        'txtProductName
        '
        Me.txtProductName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtProductName, "Products_Fields_Product Name")
        Me.txtProductName.Location = New System.Drawing.Point(116, 84)
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.Size = New System.Drawing.Size(438, 20)
        Me.txtProductName.TabIndex = 4
        '
        'Label3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(17, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Product Name:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(48, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(512, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "A product is an item which can be ordered from a vendor."
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblStatus, "")
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(48, 15)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(512, 15)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Add/Edit Product"
        '
        'PictureBox1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox1, "")
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(212, 212, 212)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.CtrlVerticalSeparator1)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlSide, "")
        Me.pnlSide.Location = New System.Drawing.Point(575, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.PanelBottom = False
        Me.pnlSide.PanelColorMode = FendeTix.TheMagnoPanelColor.Gray
        Me.pnlSide.PanelEnableGlass = False
        Me.pnlSide.PanelEnableGlassFull = False
        Me.pnlSide.PanelEnableShadow = False
        Me.pnlSide.PanelRedrawLabels = False
        Me.pnlSide.PanelTop = Nothing
        Me.pnlSide.PanelUseGradient = False
        Me.pnlSide.Size = New System.Drawing.Size(97, 376)
        Me.pnlSide.TabIndex = 2
        '
        'btnCancel
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnCancel, "")
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(11, 45)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnOK, "")
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 15)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        '
        'CtrlVerticalSeparator1
        '
        Me.CtrlVerticalSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlVerticalSeparator1.BackColor = System.Drawing.Color.FromArgb(212, 212, 212)
        Me.CurrentPolicyRenderer.SetFieldName(Me.CtrlVerticalSeparator1, "")
        Me.CtrlVerticalSeparator1.Location = New System.Drawing.Point(-7, -3)
        Me.CtrlVerticalSeparator1.Name = "CtrlVerticalSeparator1"
        Me.CtrlVerticalSeparator1.Size = New System.Drawing.Size(16, 388)
        Me.CtrlVerticalSeparator1.TabIndex = 4
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'frmProductAddEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(672, 376)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add/Edit Product"
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSide.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents CtrlVerticalSeparator1 As FendeTix.ctrlVerticalSeparator
    Friend WithEvents btnProductType As FendeTix.DraderelButton
    Friend WithEvents lstProductType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As System.Windows.Forms.TextBox
    Friend WithEvents pnlSide As FendeTix.MagnoPanel
    Friend WithEvents colVendor As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPartNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents colSupport As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWarranty As System.Windows.Forms.ColumnHeader
    Friend WithEvents colPrice As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SelectionItem1 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem2 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem3 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem4 As FendeTix.SelectionItem
    Friend WithEvents SelectionItem5 As FendeTix.SelectionItem
    Friend WithEvents lstVendors As FendeTix.MagnoListView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtManufacturer As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnManufacturer As FendeTix.DraderelButton
    Friend WithEvents CurrentPolicyRenderer As FendeTix.DraderelPolicyRenderer
End Class
