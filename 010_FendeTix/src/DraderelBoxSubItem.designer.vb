<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DraderelBoxSubItem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents imgPic As System.Windows.Forms.PictureBox
    Friend WithEvents ctxt As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuAdd As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRemove As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents Tooltip As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(DraderelBoxSubItem))
        Me.imgPic = New System.Windows.Forms.PictureBox
        Me.ctxt = New System.Windows.Forms.ContextMenu
        Me.mnuAdd = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuRemove = New System.Windows.Forms.MenuItem
        Me.lblText = New System.Windows.Forms.Label
        Me.Tooltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'imgPic
        '
        Me.imgPic.ContextMenu = Me.ctxt
        Me.imgPic.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.imgPic.Image = CType(resources.GetObject("imgPic.Image"), System.Drawing.Image)
        Me.imgPic.Location = New System.Drawing.Point(0, 1)
        Me.imgPic.Name = "imgPic"
        Me.imgPic.Size = New System.Drawing.Size(16, 16)
        Me.imgPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgPic.TabIndex = 0
        Me.imgPic.TabStop = False
        '
        'ctxt
        '
        Me.ctxt.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAdd, Me.MenuItem2, Me.mnuEdit, Me.mnuRemove})
        '
        'mnuAdd
        '
        Me.mnuAdd.DefaultItem = True
        Me.mnuAdd.Index = 0
        Me.mnuAdd.Text = "Lookup"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 2
        Me.mnuEdit.Text = "Edit"
        '
        'mnuRemove
        '
        Me.mnuRemove.Index = 3
        Me.mnuRemove.Text = "Remove"
        '
        'lblText
        '
        Me.lblText.ContextMenu = Me.ctxt
        Me.lblText.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(17, 2)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(145, 15)
        Me.lblText.TabIndex = 1
        Me.lblText.Text = "Label1"
        '
        'Tooltip
        '
        Me.Tooltip.ShowAlways = True
        '
        'DraderelBoxSubItem
        '
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.imgPic)
        Me.Name = "DraderelBoxSubItem"
        Me.Size = New System.Drawing.Size(165, 20)
        Me.ResumeLayout(False)

    End Sub

End Class
