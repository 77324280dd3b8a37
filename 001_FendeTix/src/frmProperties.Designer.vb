Partial Class frmProperties
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents tbGeneral As System.Windows.Forms.TabPage
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtMain As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLocation As System.Windows.Forms.TextBox
    Friend WithEvents txtCreated As System.Windows.Forms.TextBox
    Friend WithEvents txtModified As System.Windows.Forms.TextBox
    Friend WithEvents lstRelatedItems As FendeTix.ListViewDoubleBuffered
    Friend WithEvents colData As System.Windows.Forms.ColumnHeader
    Friend WithEvents colValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblClear As FendeTix.ctrlLinkLabel
    Friend WithEvents tbMain As System.Windows.Forms.TabControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProperties))
        Me.tbMain = New System.Windows.Forms.TabControl
        Me.tbGeneral = New System.Windows.Forms.TabPage
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.lstRelatedItems = New FendeTix.ListViewDoubleBuffered
        Me.colData = New System.Windows.Forms.ColumnHeader
        Me.colValue = New System.Windows.Forms.ColumnHeader
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.txtMain = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLocation = New System.Windows.Forms.TextBox
        Me.txtCreated = New System.Windows.Forms.TextBox
        Me.txtModified = New System.Windows.Forms.TextBox
        Me.lblClear = New FendeTix.ctrlLinkLabel
        Me.btnClose = New System.Windows.Forms.Button
        Me.tbMain.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbMain
        '
        Me.tbMain.Controls.Add(Me.tbGeneral)
        Me.tbMain.Location = New System.Drawing.Point(5, 6)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.SelectedIndex = 0
        Me.tbMain.Size = New System.Drawing.Size(354, 411)
        Me.tbMain.TabIndex = 0
        '
        'tbGeneral
        '
        Me.tbGeneral.Controls.Add(Me.MagnoPanel1)
        Me.tbGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(346, 385)
        Me.tbGeneral.TabIndex = 0
        Me.tbGeneral.Text = "General"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.lstRelatedItems)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel1.Controls.Add(Me.txtMain)
        Me.MagnoPanel1.Controls.Add(Me.Label4)
        Me.MagnoPanel1.Controls.Add(Me.Label2)
        Me.MagnoPanel1.Controls.Add(Me.Label6)
        Me.MagnoPanel1.Controls.Add(Me.txtLocation)
        Me.MagnoPanel1.Controls.Add(Me.txtCreated)
        Me.MagnoPanel1.Controls.Add(Me.txtModified)
        Me.MagnoPanel1.Controls.Add(Me.lblClear)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Yellow
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(346, 385)
        Me.MagnoPanel1.TabIndex = 0
        '
        'lstRelatedItems
        '
        Me.lstRelatedItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colData, Me.colValue})
        Me.lstRelatedItems.Location = New System.Drawing.Point(13, 179)
        Me.lstRelatedItems.Name = "lstRelatedItems"
        Me.lstRelatedItems.Size = New System.Drawing.Size(319, 172)
        Me.lstRelatedItems.TabIndex = 33
        Me.lstRelatedItems.UseCompatibleStateImageBehavior = False
        Me.lstRelatedItems.View = System.Windows.Forms.View.Details
        '
        'colData
        '
        Me.colData.Text = "Data"
        Me.colData.Width = 200
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 90
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(54, 46)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'txtMain
        '
        Me.txtMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMain.Location = New System.Drawing.Point(87, 21)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.ReadOnly = True
        Me.txtMain.Size = New System.Drawing.Size(245, 20)
        Me.txtMain.TabIndex = 31
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(13, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Location:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(13, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "Created:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(13, 140)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 15)
        Me.Label6.TabIndex = 26
        Me.Label6.Text = "Modified:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(87, 81)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.ReadOnly = True
        Me.txtLocation.Size = New System.Drawing.Size(245, 20)
        Me.txtLocation.TabIndex = 28
        '
        'txtCreated
        '
        Me.txtCreated.Location = New System.Drawing.Point(87, 109)
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Size = New System.Drawing.Size(245, 20)
        Me.txtCreated.TabIndex = 29
        '
        'txtModified
        '
        Me.txtModified.Location = New System.Drawing.Point(87, 137)
        Me.txtModified.Name = "txtModified"
        Me.txtModified.ReadOnly = True
        Me.txtModified.Size = New System.Drawing.Size(245, 20)
        Me.txtModified.TabIndex = 30
        '
        'lblClear
        '
        Me.lblClear.BackColor = System.Drawing.Color.White
        Me.lblClear.LinkImage = CType(resources.GetObject("lblClear.LinkImage"), System.Drawing.Image)
        Me.lblClear.LinkText = "Clear automation data and related entries"
        Me.lblClear.Location = New System.Drawing.Point(102, 354)
        Me.lblClear.Name = "lblClear"
        Me.lblClear.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblClear.Size = New System.Drawing.Size(246, 29)
        Me.lblClear.TabIndex = 34
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(284, 426)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmProperties
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(366, 457)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.tbMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmProperties"
        Me.Text = "Properties"
        Me.tbMain.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
