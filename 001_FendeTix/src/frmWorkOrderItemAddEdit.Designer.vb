Imports FendeTix.DranoTro.Components

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkOrderItemAddEdit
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
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblheader As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents MagnoPanel5 As MagnoPanel
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents WorkOrderNoteControl As WorkOrderNoteControl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWorkOrderItemAddEdit))
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblheader = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel1 = New MagnoPanel
        Me.MagnoPanel5 = New MagnoPanel
        Me.MagnoPanel2 = New MagnoPanel
        Me.MagnoPanel4 = New MagnoPanel
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WorkOrderNoteControl = New WorkOrderNoteControl
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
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
        'lblheader
        '
        Me.lblheader.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblheader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblheader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblheader.ForeColor = System.Drawing.Color.White
        Me.lblheader.Location = New System.Drawing.Point(48, 15)
        Me.lblheader.Name = "lblheader"
        Me.lblheader.Size = New System.Drawing.Size(399, 18)
        Me.lblheader.TabIndex = 1
        Me.lblheader.Text = "Create a New Item for Work Order"
        Me.lblheader.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel1.Controls.Add(Me.lblheader)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.MagnoGreen
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(564, 44)
        Me.MagnoPanel1.TabIndex = 317
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 43)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.Custom
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(564, 1)
        Me.MagnoPanel5.TabIndex = 2
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel4)
        Me.MagnoPanel2.Controls.Add(Me.btnOK)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel2.Location = New System.Drawing.Point(468, 44)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.MagnoTan
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelUseGradient = True
        Me.MagnoPanel2.Size = New System.Drawing.Size(96, 507)
        Me.MagnoPanel2.TabIndex = 318
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.MagnoGreen
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(1, 507)
        Me.MagnoPanel4.TabIndex = 284
        '
        'WorkOrderNoteControl
        '
        Me.WorkOrderNoteControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WorkOrderNoteControl.Location = New System.Drawing.Point(0, 44)
        Me.WorkOrderNoteControl.Name = "WorkOrderNoteControl"
        Me.WorkOrderNoteControl.Size = New System.Drawing.Size(468, 507)
        Me.WorkOrderNoteControl.TabIndex = 319
        Me.WorkOrderNoteControl.WorkOrderNote = CType(resources.GetObject("WorkOrderNoteControl.WorkOrderNote"), FendeTix.DranoTro.Components.WorkOrderNote)
        '
        'frmWorkOrderItemAddEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(564, 551)
        Me.Controls.Add(Me.WorkOrderNoteControl)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(572, 359)
        Me.Name = "frmWorkOrderItemAddEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmWorkOrderItemAddEdit"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
