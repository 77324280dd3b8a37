<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteNew
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel5 As MagnoPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlStat As MagnoPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnLookup As DraderelButton
    Friend WithEvents ImageContainerDranoTro As ImageContainerDranoTro
    Friend WithEvents WorkOrderNoteControl As WorkOrderNoteControl
    Friend WithEvents lstItems As DraderelBoxCollection
    Friend WithEvents UserNoteControl As UserNoteControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteNew))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblheader = New System.Windows.Forms.Label
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.btnLookup = New FendeTix.DraderelButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstItems = New FendeTix.DraderelBoxCollection
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.WorkOrderNoteControl = New FendeTix.WorkOrderNoteControl
        Me.pnlStat = New FendeTix.MagnoPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ImageContainerDranoTro = New FendeTix.ImageContainerDranoTro(Me.components)
        Me.UserNoteControl = New FendeTix.UserNoteControl
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        Me.pnlStat.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel1.Controls.Add(Me.lblheader)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.cmWhiteLightBlue
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(563, 44)
        Me.MagnoPanel1.TabIndex = 318
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 43)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.cmWhite
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(563, 1)
        Me.MagnoPanel5.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(9, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'lblheader
        '
        Me.lblheader.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblheader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(48, 15)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(398, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Create a New Note"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.btnLookup)
        Me.MagnoPanel2.Controls.Add(Me.Label1)
        Me.MagnoPanel2.Controls.Add(Me.lstItems)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 44)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.cmGreyLight
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(467, 49)
        Me.MagnoPanel2.TabIndex = 319
        '
        'btnLookup
        '
        Me.btnLookup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLookup.ButtonImage = CType(resources.GetObject("btnLookup.ButtonImage"), System.Drawing.Image)
        Me.btnLookup.DropDown = False
        Me.btnLookup.DropDownContextMenu = Nothing
        Me.btnLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookup.Location = New System.Drawing.Point(377, 13)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(75, 23)
        Me.btnLookup.TabIndex = 503
        Me.btnLookup.Text = "&Lookup"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(16, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Create new note for:"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.ItemAllowAdd = True
        Me.lstItems.ItemAllowEdit = True
        Me.lstItems.ItemDelete = True
        Me.lstItems.ItemEnableScrolling = True
        Me.lstItems.ItemImage = Nothing
        Me.lstItems.ItemMaximum = 1024
        Me.lstItems.Location = New System.Drawing.Point(131, 13)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(237, 22)
        Me.lstItems.TabIndex = 504
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(181, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.MagnoPanel4)
        Me.MagnoPanel3.Controls.Add(Me.btnOK)
        Me.MagnoPanel3.Controls.Add(Me.btnCancel)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel3.Location = New System.Drawing.Point(467, 44)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelBottom = False
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.cmRed
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelEnableGlassFull = False
        Me.MagnoPanel3.PanelEnableShadow = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelTop = Nothing
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(96, 419)
        Me.MagnoPanel3.TabIndex = 320
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.cmWhiteLightBlue
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Nothing
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(1, 419)
        Me.MagnoPanel4.TabIndex = 284
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 282
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(11, 42)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 283
        Me.btnCancel.Text = "&Cancel"
        '
        'WorkOrderNoteControl
        '
        Me.WorkOrderNoteControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkOrderNoteControl.Location = New System.Drawing.Point(0, 0)
        Me.WorkOrderNoteControl.Name = "WorkOrderNoteControl"
        Me.WorkOrderNoteControl.Size = New System.Drawing.Size(563, 463)
        Me.WorkOrderNoteControl.TabIndex = 321
        Me.WorkOrderNoteControl.WorkOrderNote = CType(resources.GetObject("WorkOrderNoteControl.WorkOrderNote"), FendeTix.DranoTro.Components.WorkOrderNote)
        '
        'pnlStat
        '
        Me.pnlStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStat.Controls.Add(Me.Label2)
        Me.pnlStat.Controls.Add(Me.PictureBox1)
        Me.pnlStat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStat.Location = New System.Drawing.Point(0, 0)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.PanelBottom = False
        Me.pnlStat.PanelColorMode = FendeTix.TheMagnoPanelColor.cmGreyLight
        Me.pnlStat.PanelEnableGlass = False
        Me.pnlStat.PanelEnableGlassFull = False
        Me.pnlStat.PanelEnableShadow = False
        Me.pnlStat.PanelRedrawLabels = False
        Me.pnlStat.PanelTop = Nothing
        Me.pnlStat.PanelUseGradient = False
        Me.pnlStat.Size = New System.Drawing.Size(563, 463)
        Me.pnlStat.TabIndex = 505
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(134, 207)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 48)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Click Lookup to create a new note for the selected item.  This area will be custo" & _
            "mized depending on the item you select."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(105, 207)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'UserNoteControl
        '
        Me.UserNoteControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserNoteControl.Location = New System.Drawing.Point(0, 0)
        Me.UserNoteControl.Name = "UserNoteControl"
        Me.UserNoteControl.ReturnNote = CType(resources.GetObject("UserNoteControl.ReturnNote"), FendeTix.DranoTro.Components.UserNote)
        Me.UserNoteControl.Size = New System.Drawing.Size(563, 463)
        Me.UserNoteControl.TabIndex = 506
        '
        'frmNoteNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(563, 463)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.UserNoteControl)
        Me.Controls.Add(Me.WorkOrderNoteControl)
        Me.Controls.Add(Me.pnlStat)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNoteNew"
        Me.Text = "New Note"
        Me.MagnoPanel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        Me.pnlStat.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
