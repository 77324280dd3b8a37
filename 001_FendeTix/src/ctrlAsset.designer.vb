Partial Class ctrlAsset
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SandDockManager1 As TD.SandDock.SandDockManager
    Friend WithEvents pnlMain As FendeTix.MagnoPanel
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlJobInformation As System.Windows.Forms.Panel
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents pnlComments As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ctrlHeaderJobInformation As FendeTix.ctrlPanelHeader
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents pnlSide As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents pnlStat As FendeTix.MagnoPanel
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtCost As System.Windows.Forms.TextBox
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents txtBarcode As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As RichTextBoxControl
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnGetProducts As FendeTix.DraderelButton
    Friend WithEvents btnGetManufacturers As FendeTix.DraderelButton
    Friend WithEvents lstVendors As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWarranty As System.Windows.Forms.TextBox
    Friend WithEvents txtPartNo As System.Windows.Forms.TextBox
    Friend WithEvents txtSupport As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbHistory As TD.SandDock.DockControl
    Friend WithEvents CurrentPolicyRenderer As FendeTix.DraderelPolicyRenderer
    Friend WithEvents txtProduct As FendeTix.DraderelBoxCollection
    Friend WithEvents txtManufacturer As FendeTix.DraderelBoxCollection
    Friend WithEvents ctrlAssetInformation As FendeTix.ctrlAssetInformation
    Friend WithEvents MagnoRenderer1 As FendeTix.MagnoRenderer
    Friend WithEvents DockControl1 As TD.SandDock.DockControl
    Friend WithEvents DockControl2 As TD.SandDock.DockControl
    Friend WithEvents FieldControlCollection As FendeTix.FieldControlCollection
    Friend WithEvents AttachmentsControl As FendeTix.AttachmentsControl
    Friend WithEvents txtActivityLog As System.Windows.Forms.TextBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents DockControl3 As TD.SandDock.DockControl
    Friend WithEvents LinkedItemsControl As FendeTix.LinkedItemsControl
    Friend WithEvents ImageContainerDranoTro As FendeTix.ImageContainerDranoTro
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents tbHardwareSoftwareX As TD.SandDock.DockControl

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ctrlAsset))
        Me.SandDockManager1 = New TD.SandDock.SandDockManager
        Me.pnlMain = New FendeTix.MagnoPanel
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.pnlJobInformation = New System.Windows.Forms.Panel
        Me.txtManufacturer = New FendeTix.DraderelBoxCollection
        Me.txtProduct = New FendeTix.DraderelBoxCollection
        Me.txtSupport = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPartNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtWarranty = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lstVendors = New System.Windows.Forms.ComboBox
        Me.txtCost = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBarcode = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnGetManufacturers = New FendeTix.DraderelButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnGetProducts = New FendeTix.DraderelButton
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.tbGeneral = New TD.SandDock.DockControl
        Me.pnlComments = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtComments = New RichTextBoxControl
        Me.DockControl1 = New TD.SandDock.DockControl
        Me.FieldControlCollection = New FendeTix.FieldControlCollection
        Me.DockControl2 = New TD.SandDock.DockControl
        Me.AttachmentsControl = New FendeTix.AttachmentsControl
        Me.tbHistory = New TD.SandDock.DockControl
        Me.txtActivityLog = New System.Windows.Forms.TextBox
        Me.tbHardwareSoftwareX = New TD.SandDock.DockControl
        Me.ctrlAssetInformation = New FendeTix.ctrlAssetInformation
        Me.DockControl3 = New TD.SandDock.DockControl
        Me.LinkedItemsControl = New FendeTix.LinkedItemsControl
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.ctrlHeaderJobInformation = New FendeTix.ctrlPanelHeader
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.pnlSide = New FendeTix.MagnoPanel
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlStat = New FendeTix.MagnoPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.imgWarning = New System.Windows.Forms.PictureBox
        Me.lblStat = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer
        Me.MagnoRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.pnlMain.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.pnlJobInformation.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlComments.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.DockControl2.SuspendLayout()
        Me.tbHistory.SuspendLayout()
        Me.tbHardwareSoftwareX.SuspendLayout()
        Me.DockControl3.SuspendLayout()
        Me.pnlSide.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SandDockManager1
        '
        Me.SandDockManager1.OwnerForm = Nothing
        Me.SandDockManager1.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.pnlTop)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.DockPadding.All = 5
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlMain, "")
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = FendeTix.TheMagnoPanelColor.Border
        Me.pnlMain.Size = New System.Drawing.Size(695, 512)
        Me.pnlMain.TabIndex = 290
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.White
        Me.pnlTop.Controls.Add(Me.pnlJobInformation)
        Me.pnlTop.Controls.Add(Me.ctrlHeaderJobInformation)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlTop, "")
        Me.pnlTop.Location = New System.Drawing.Point(5, 5)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(685, 502)
        Me.pnlTop.TabIndex = 241
        '
        'pnlJobInformation
        '
        Me.pnlJobInformation.Controls.Add(Me.txtManufacturer)
        Me.pnlJobInformation.Controls.Add(Me.txtProduct)
        Me.pnlJobInformation.Controls.Add(Me.txtSupport)
        Me.pnlJobInformation.Controls.Add(Me.Label11)
        Me.pnlJobInformation.Controls.Add(Me.txtPartNo)
        Me.pnlJobInformation.Controls.Add(Me.Label5)
        Me.pnlJobInformation.Controls.Add(Me.txtWarranty)
        Me.pnlJobInformation.Controls.Add(Me.Label4)
        Me.pnlJobInformation.Controls.Add(Me.lstVendors)
        Me.pnlJobInformation.Controls.Add(Me.txtCost)
        Me.pnlJobInformation.Controls.Add(Me.Label10)
        Me.pnlJobInformation.Controls.Add(Me.txtSerial)
        Me.pnlJobInformation.Controls.Add(Me.Label7)
        Me.pnlJobInformation.Controls.Add(Me.txtBarcode)
        Me.pnlJobInformation.Controls.Add(Me.Label8)
        Me.pnlJobInformation.Controls.Add(Me.btnGetManufacturers)
        Me.pnlJobInformation.Controls.Add(Me.Label2)
        Me.pnlJobInformation.Controls.Add(Me.Label1)
        Me.pnlJobInformation.Controls.Add(Me.btnGetProducts)
        Me.pnlJobInformation.Controls.Add(Me.rightSandDock)
        Me.pnlJobInformation.Controls.Add(Me.Label3)
        Me.pnlJobInformation.Controls.Add(Me.Label6)
        Me.pnlJobInformation.Controls.Add(Me.txtName)
        Me.pnlJobInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlJobInformation, "")
        Me.pnlJobInformation.Location = New System.Drawing.Point(0, 26)
        Me.pnlJobInformation.Name = "pnlJobInformation"
        Me.pnlJobInformation.Size = New System.Drawing.Size(685, 476)
        Me.pnlJobInformation.TabIndex = 109
        '
        'txtManufacturer
        '
        Me.txtManufacturer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtManufacturer, "Asset_Manufacturer")
        Me.txtManufacturer.ItemAllowAdd = True
        Me.txtManufacturer.ItemAllowEdit = False
        Me.txtManufacturer.ItemDelete = True
        Me.txtManufacturer.ItemEnableScrolling = False
        Me.txtManufacturer.ItemImage = CType(resources.GetObject("txtManufacturer.ItemImage"), System.Drawing.Image)
        Me.txtManufacturer.ItemMaximum = 0
        Me.txtManufacturer.Location = New System.Drawing.Point(542, 71)
        Me.txtManufacturer.Name = "txtManufacturer"
        Me.txtManufacturer.Size = New System.Drawing.Size(107, 22)
        Me.txtManufacturer.TabIndex = 947
        '
        'txtProduct
        '
        Me.txtProduct.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtProduct, "Asset_Product")
        Me.txtProduct.ItemAllowAdd = True
        Me.txtProduct.ItemAllowEdit = False
        Me.txtProduct.ItemDelete = True
        Me.txtProduct.ItemEnableScrolling = False
        Me.txtProduct.ItemImage = CType(resources.GetObject("txtProduct.ItemImage"), System.Drawing.Image)
        Me.txtProduct.ItemMaximum = 0
        Me.txtProduct.Location = New System.Drawing.Point(96, 39)
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Size = New System.Drawing.Size(553, 22)
        Me.txtProduct.TabIndex = 946
        '
        'txtSupport
        '
        Me.txtSupport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtSupport, "Asset_Support")
        Me.txtSupport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupport.Location = New System.Drawing.Point(542, 136)
        Me.txtSupport.Name = "txtSupport"
        Me.txtSupport.Size = New System.Drawing.Size(135, 20)
        Me.txtSupport.TabIndex = 106
        Me.txtSupport.Text = ""
        Me.ToolTip.SetToolTip(Me.txtSupport, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label11, "")
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(457, 139)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 15)
        Me.Label11.TabIndex = 944
        Me.Label11.Text = "Support:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPartNo
        '
        Me.txtPartNo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtPartNo, "Asset_PartNo")
        Me.txtPartNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartNo.Location = New System.Drawing.Point(96, 167)
        Me.txtPartNo.Name = "txtPartNo"
        Me.txtPartNo.Size = New System.Drawing.Size(338, 20)
        Me.txtPartNo.TabIndex = 107
        Me.txtPartNo.Text = ""
        Me.ToolTip.SetToolTip(Me.txtPartNo, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label5
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label5, "")
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(8, 170)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 15)
        Me.Label5.TabIndex = 942
        Me.Label5.Text = "Part No.:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtWarranty
        '
        Me.txtWarranty.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtWarranty, "Asset_Warranty")
        Me.txtWarranty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarranty.Location = New System.Drawing.Point(96, 136)
        Me.txtWarranty.Name = "txtWarranty"
        Me.txtWarranty.Size = New System.Drawing.Size(338, 20)
        Me.txtWarranty.TabIndex = 105
        Me.txtWarranty.Text = ""
        Me.ToolTip.SetToolTip(Me.txtWarranty, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label4
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label4, "")
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(8, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 940
        Me.Label4.Text = "Warranty:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstVendors
        '
        Me.lstVendors.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lstVendors, "Asset_Vendor")
        Me.lstVendors.Location = New System.Drawing.Point(96, 72)
        Me.lstVendors.MaxDropDownItems = 20
        Me.lstVendors.Name = "lstVendors"
        Me.lstVendors.Size = New System.Drawing.Size(338, 21)
        Me.lstVendors.TabIndex = 102
        '
        'txtCost
        '
        Me.txtCost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtCost, "Asset_Cost")
        Me.txtCost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCost.Location = New System.Drawing.Point(542, 167)
        Me.txtCost.Name = "txtCost"
        Me.txtCost.Size = New System.Drawing.Size(135, 20)
        Me.txtCost.TabIndex = 108
        Me.txtCost.Text = ""
        Me.ToolTip.SetToolTip(Me.txtCost, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label10, "")
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(457, 170)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 15)
        Me.Label10.TabIndex = 937
        Me.Label10.Text = "Cost:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSerial
        '
        Me.txtSerial.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtSerial, "Asset_SerialNo")
        Me.txtSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.Location = New System.Drawing.Point(542, 104)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(135, 20)
        Me.txtSerial.TabIndex = 104
        Me.txtSerial.Text = ""
        Me.ToolTip.SetToolTip(Me.txtSerial, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label7, "")
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(457, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 15)
        Me.Label7.TabIndex = 934
        Me.Label7.Text = "Serial:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBarcode
        '
        Me.txtBarcode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtBarcode, "Asset_BarCode")
        Me.txtBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBarcode.Location = New System.Drawing.Point(96, 104)
        Me.txtBarcode.Name = "txtBarcode"
        Me.txtBarcode.Size = New System.Drawing.Size(338, 20)
        Me.txtBarcode.TabIndex = 104
        Me.txtBarcode.Text = ""
        Me.ToolTip.SetToolTip(Me.txtBarcode, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'Label8
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label8, "")
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(8, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 15)
        Me.Label8.TabIndex = 931
        Me.Label8.Text = "Barcode:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGetManufacturers
        '
        Me.btnGetManufacturers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetManufacturers.ButtonImage = CType(resources.GetObject("btnGetManufacturers.ButtonImage"), System.Drawing.Image)
        Me.btnGetManufacturers.DropDown = False
        Me.btnGetManufacturers.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetManufacturers, "Asset_Manufacturer")
        Me.btnGetManufacturers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetManufacturers.Location = New System.Drawing.Point(654, 72)
        Me.btnGetManufacturers.Name = "btnGetManufacturers"
        Me.btnGetManufacturers.Size = New System.Drawing.Size(23, 21)
        Me.btnGetManufacturers.TabIndex = 103
        Me.btnGetManufacturers.Text = "..."
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label2, "")
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(457, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 15)
        Me.Label2.TabIndex = 922
        Me.Label2.Text = "Manufacturer:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label1, "")
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 15)
        Me.Label1.TabIndex = 919
        Me.Label1.Text = "Vendor:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGetProducts
        '
        Me.btnGetProducts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetProducts.ButtonImage = CType(resources.GetObject("btnGetProducts.ButtonImage"), System.Drawing.Image)
        Me.btnGetProducts.DropDown = False
        Me.btnGetProducts.DropDownContextMenu = Nothing
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnGetProducts, "Asset_Product")
        Me.btnGetProducts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetProducts.Location = New System.Drawing.Point(654, 40)
        Me.btnGetProducts.Name = "btnGetProducts"
        Me.btnGetProducts.Size = New System.Drawing.Size(23, 21)
        Me.btnGetProducts.TabIndex = 101
        Me.btnGetProducts.Text = "..."
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Controls.Add(Me.DockControl1)
        Me.rightSandDock.Controls.Add(Me.DockControl2)
        Me.rightSandDock.Controls.Add(Me.tbHistory)
        Me.rightSandDock.Controls.Add(Me.tbHardwareSoftwareX)
        Me.rightSandDock.Controls.Add(Me.DockControl3)
        Me.CurrentPolicyRenderer.SetFieldName(Me.rightSandDock, "")
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(662, 263, New TD.SandDock.DockControl() {Me.tbGeneral, Me.DockControl1, Me.DockControl2, Me.DockControl3, Me.tbHistory, Me.tbHardwareSoftwareX}, Me.tbHardwareSoftwareX)})
        Me.rightSandDock.Location = New System.Drawing.Point(11, 201)
        Me.rightSandDock.Manager = Me.SandDockManager1
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New FendeTix.MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(662, 263)
        Me.rightSandDock.TabIndex = 915
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlComments)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbGeneral, "")
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(662, 215)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Comments"
        '
        'pnlComments
        '
        Me.pnlComments.Controls.Add(Me.Label9)
        Me.pnlComments.Controls.Add(Me.txtComments)
        Me.pnlComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlComments, "")
        Me.pnlComments.Location = New System.Drawing.Point(1, 1)
        Me.pnlComments.Name = "pnlComments"
        Me.pnlComments.Size = New System.Drawing.Size(660, 213)
        Me.pnlComments.TabIndex = 2
        '
        'Label9
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label9, "")
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 24)
        Me.Label9.TabIndex = 915
        Me.Label9.Text = "Comments:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtComments, "Asset_Comments")
        Me.txtComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(96, 8)
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(556, 194)
        Me.txtComments.TabIndex = 109
        Me.txtComments.Text = ""
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.FieldControlCollection)
        Me.DockControl1.DockPadding.All = 10
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl1, "")
        Me.DockControl1.Guid = New System.Guid("e7ea3031-e2b8-4bcc-8afb-70cb6c3b6d5e")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Size = New System.Drawing.Size(662, 215)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 4
        Me.DockControl1.Text = "User-defined Fields"
        '
        'FieldControlCollection
        '
        Me.FieldControlCollection.AutoScroll = True
        Me.FieldControlCollection.CurrentObjectType = FendeTix.TheObjectType.Asset
        Me.FieldControlCollection.CurrentShowOnlyUserDefinedFields = True
        Me.FieldControlCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.FieldControlCollection, "assets_fields_data")
        Me.FieldControlCollection.Location = New System.Drawing.Point(11, 11)
        Me.FieldControlCollection.Name = "FieldControlCollection"
        Me.FieldControlCollection.Size = New System.Drawing.Size(640, 193)
        Me.FieldControlCollection.TabIndex = 0
        '
        'DockControl2
        '
        Me.DockControl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DockControl2.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.DockControl2.Closable = False
        Me.DockControl2.Collapsible = False
        Me.DockControl2.Controls.Add(Me.AttachmentsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl2, "")
        Me.DockControl2.Guid = New System.Guid("3cc10924-9c54-459b-8ad1-05e4e350046a")
        Me.DockControl2.Location = New System.Drawing.Point(0, 25)
        Me.DockControl2.Name = "DockControl2"
        Me.DockControl2.Size = New System.Drawing.Size(662, 215)
        Me.DockControl2.TabImage = CType(resources.GetObject("DockControl2.TabImage"), System.Drawing.Image)
        Me.DockControl2.TabIndex = 5
        Me.DockControl2.Text = "Attachments"
        '
        'AttachmentsControl
        '
        Me.AttachmentsControl.AttachmentObjectType = FendeTix.TheObjectType.Document
        Me.AttachmentsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.AttachmentsControl, "assets_attachments")
        Me.AttachmentsControl.Location = New System.Drawing.Point(1, 1)
        Me.AttachmentsControl.Name = "AttachmentsControl"
        Me.AttachmentsControl.Size = New System.Drawing.Size(660, 213)
        Me.AttachmentsControl.TabIndex = 0
        '
        'tbHistory
        '
        Me.tbHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tbHistory.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbHistory.Closable = False
        Me.tbHistory.Collapsible = False
        Me.tbHistory.Controls.Add(Me.txtActivityLog)
        Me.tbHistory.DockPadding.All = 10
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbHistory, "")
        Me.tbHistory.Guid = New System.Guid("1c254264-beb6-4c9e-8a4e-8fee05dbc97a")
        Me.tbHistory.Location = New System.Drawing.Point(0, 25)
        Me.tbHistory.Name = "tbHistory"
        Me.tbHistory.Size = New System.Drawing.Size(662, 215)
        Me.tbHistory.TabImage = CType(resources.GetObject("tbHistory.TabImage"), System.Drawing.Image)
        Me.tbHistory.TabIndex = 2
        Me.tbHistory.Text = "Activity Log"
        '
        'txtActivityLog
        '
        Me.txtActivityLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtActivityLog, "")
        Me.txtActivityLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivityLog.Location = New System.Drawing.Point(11, 11)
        Me.txtActivityLog.MaxLength = 0
        Me.txtActivityLog.Multiline = True
        Me.txtActivityLog.Name = "txtActivityLog"
        Me.txtActivityLog.ReadOnly = True
        Me.txtActivityLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtActivityLog.Size = New System.Drawing.Size(640, 193)
        Me.txtActivityLog.TabIndex = 916
        Me.txtActivityLog.Text = ""
        '
        'tbHardwareSoftwareX
        '
        Me.tbHardwareSoftwareX.AutoScroll = True
        Me.tbHardwareSoftwareX.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.tbHardwareSoftwareX.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.tbHardwareSoftwareX.Closable = False
        Me.tbHardwareSoftwareX.Collapsible = False
        Me.tbHardwareSoftwareX.Controls.Add(Me.ctrlAssetInformation)
        Me.CurrentPolicyRenderer.SetFieldName(Me.tbHardwareSoftwareX, "")
        Me.tbHardwareSoftwareX.Guid = New System.Guid("8b45cf41-1051-48d9-be54-6eb7cbe41f67")
        Me.tbHardwareSoftwareX.Location = New System.Drawing.Point(0, 25)
        Me.tbHardwareSoftwareX.Name = "tbHardwareSoftwareX"
        Me.tbHardwareSoftwareX.Size = New System.Drawing.Size(662, 215)
        Me.tbHardwareSoftwareX.TabImage = CType(resources.GetObject("tbHardwareSoftwareX.TabImage"), System.Drawing.Image)
        Me.tbHardwareSoftwareX.TabIndex = 3
        Me.tbHardwareSoftwareX.Text = "Hardware and Software"
        '
        'ctrlAssetInformation
        '
        Me.ctrlAssetInformation.CurrentAsset = Nothing
        Me.ctrlAssetInformation.CurrentlyEnabled = True
        Me.ctrlAssetInformation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlAssetInformation, "")
        Me.ctrlAssetInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ctrlAssetInformation.Location = New System.Drawing.Point(1, 1)
        Me.ctrlAssetInformation.Name = "ctrlAssetInformation"
        Me.ctrlAssetInformation.Size = New System.Drawing.Size(660, 213)
        Me.ctrlAssetInformation.TabIndex = 0
        '
        'DockControl3
        '
        Me.DockControl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DockControl3.BorderStyle = TD.SandDock.Rendering.BorderStyle.None
        Me.DockControl3.Closable = False
        Me.DockControl3.Collapsible = False
        Me.DockControl3.Controls.Add(Me.LinkedItemsControl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.DockControl3, "")
        Me.DockControl3.Guid = New System.Guid("0ea30536-e095-4620-bfb5-972d136982a6")
        Me.DockControl3.Location = New System.Drawing.Point(0, 25)
        Me.DockControl3.Name = "DockControl3"
        Me.DockControl3.Size = New System.Drawing.Size(662, 215)
        Me.DockControl3.TabImage = CType(resources.GetObject("DockControl3.TabImage"), System.Drawing.Image)
        Me.DockControl3.TabIndex = 6
        Me.DockControl3.Text = "Links"
        '
        'LinkedItemsControl
        '
        Me.LinkedItemsControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.LinkedItemsControl, "related_items")
        Me.LinkedItemsControl.Location = New System.Drawing.Point(1, 1)
        Me.LinkedItemsControl.Name = "LinkedItemsControl"
        Me.LinkedItemsControl.Size = New System.Drawing.Size(660, 213)
        Me.LinkedItemsControl.TabIndex = 2
        '
        'Label3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label3, "")
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(8, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 15)
        Me.Label3.TabIndex = 902
        Me.Label3.Text = "Product:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.Label6, "")
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(8, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 87
        Me.Label6.Text = "Name:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.txtName, "Asset_Name")
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(96, 8)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(581, 20)
        Me.txtName.TabIndex = 100
        Me.txtName.Text = ""
        Me.ToolTip.SetToolTip(Me.txtName, "The summary field gives a brief description of the work order.  It's the only requ" & _
                "ired field.")
        '
        'ctrlHeaderJobInformation
        '
        Me.ctrlHeaderJobInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.ctrlHeaderJobInformation.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderJobInformation.DockPadding.Left = 9
        Me.CurrentPolicyRenderer.SetFieldName(Me.ctrlHeaderJobInformation, "")
        Me.ctrlHeaderJobInformation.Inverted = True
        Me.ctrlHeaderJobInformation.Location = New System.Drawing.Point(0, 0)
        Me.ctrlHeaderJobInformation.Name = "ctrlHeaderJobInformation"
        Me.ctrlHeaderJobInformation.ShowCloseBox = False
        Me.ctrlHeaderJobInformation.Size = New System.Drawing.Size(685, 26)
        Me.ctrlHeaderJobInformation.TabIndex = 236
        Me.ctrlHeaderJobInformation.Title = "General Information"
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.MagnoPanel1)
        Me.pnlSide.Controls.Add(Me.btnPrint)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Controls.Add(Me.btnClose)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlSide, "")
        Me.pnlSide.Location = New System.Drawing.Point(695, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.PanelColorMode = FendeTix.TheMagnoPanelColor.Client
        Me.pnlSide.Size = New System.Drawing.Size(114, 512)
        Me.pnlSide.TabIndex = 291
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.TextBox
        Me.MagnoPanel1.Size = New System.Drawing.Size(1, 512)
        Me.MagnoPanel1.TabIndex = 280
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnPrint.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnPrint, "")
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(12, 81)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPrint.TabIndex = 279
        Me.btnPrint.Text = "&Print"
        Me.ToolTip.SetToolTip(Me.btnPrint, "Prints a report of this item.")
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnOK.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnOK, "")
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 277
        Me.btnOK.Text = "C&reate"
        Me.ToolTip.SetToolTip(Me.btnOK, "Adds or saves this item.")
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.btnClose.Enabled = False
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnClose, "")
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(12, 39)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 23)
        Me.btnClose.TabIndex = 278
        Me.btnClose.Text = "&Close Tab"
        Me.ToolTip.SetToolTip(Me.btnClose, "Closes this tab page.")
        '
        'pnlStat
        '
        Me.pnlStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlStat.Controls.Add(Me.Panel1)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Left
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStat, "")
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.PanelColorMode = FendeTix.TheMagnoPanelColor.IMAP
        Me.pnlStat.Size = New System.Drawing.Size(14, 512)
        Me.pnlStat.TabIndex = 292
        '
        'Panel1
        '
        Me.Panel1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel1.Controls.Add(Me.imgWarning)
        Me.Panel1.Controls.Add(Me.lblStat)
        Me.CurrentPolicyRenderer.SetFieldName(Me.Panel1, "")
        Me.Panel1.Location = New System.Drawing.Point(-138, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(290, 64)
        Me.Panel1.TabIndex = 6
        '
        'imgWarning
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.imgWarning, "")
        Me.imgWarning.Image = CType(resources.GetObject("imgWarning.Image"), System.Drawing.Image)
        Me.imgWarning.Location = New System.Drawing.Point(8, 20)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(32, 32)
        Me.imgWarning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgWarning.TabIndex = 6
        Me.imgWarning.TabStop = False
        Me.imgWarning.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblStat, "")
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Location = New System.Drawing.Point(50, 22)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(229, 28)
        Me.lblStat.TabIndex = 7
        Me.lblStat.Text = "Retrieving item.  Please standby..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = CType(resources.GetObject("CurrentPolicyRenderer.CurrentSecurityPolicy"), FendeTix.DranoTro.Components.UserSecurityPolicy)
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.MagnoRenderer1.CurrentRenderer = New FendeTix.MagnoRenderer.CustomRenderer
        '
        'ctrlAsset
        '
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctrlAsset"
        Me.Size = New System.Drawing.Size(809, 512)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlJobInformation.ResumeLayout(False)
        Me.rightSandDock.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlComments.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.DockControl2.ResumeLayout(False)
        Me.tbHistory.ResumeLayout(False)
        Me.tbHardwareSoftwareX.ResumeLayout(False)
        Me.DockControl3.ResumeLayout(False)
        Me.pnlSide.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
