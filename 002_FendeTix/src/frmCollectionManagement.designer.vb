<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCollectionManagement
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

    Friend WithEvents colListItems As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnItemAdd As System.Windows.Forms.Button
    Friend WithEvents btnItemRemove As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents lstItems As ListViewDoubleBuffered
    Friend WithEvents btnItemRemoveAll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstClosureStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstDefaultStatus As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lstItems = New ListViewDoubleBuffered()
        Me.colListItems = New System.Windows.Forms.ColumnHeader()
        Me.btnItemAdd = New System.Windows.Forms.Button()
        Me.btnItemRemove = New System.Windows.Forms.Button()
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnItemRemoveAll = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstClosureStatus = New System.Windows.Forms.ComboBox()
        Me.lstDefaultStatus = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(10, 10)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(326, 24)
        Me.lblDescription.TabIndex = 427
        Me.lblDescription.Text = "To add an item, enter it into the text box below, and then click Add."
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colListItems})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstItems.HideSelection = False
        Me.lstItems.Location = New System.Drawing.Point(10, 116)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(239, 171)
        Me.lstItems.TabIndex = 428
        Me.lstItems.UseCompatibleStateImageBehavior = False
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'colListItems
        '
        Me.colListItems.Text = "List Items"
        Me.colListItems.Width = 200
        '
        'btnItemAdd
        '
        Me.btnItemAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemAdd.Location = New System.Drawing.Point(259, 61)
        Me.btnItemAdd.Name = "btnItemAdd"
        Me.btnItemAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnItemAdd.TabIndex = 429
        Me.btnItemAdd.Text = "A&dd"
        '
        'btnItemRemove
        '
        Me.btnItemRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemRemove.Enabled = False
        Me.btnItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemove.Location = New System.Drawing.Point(259, 116)
        Me.btnItemRemove.Name = "btnItemRemove"
        Me.btnItemRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnItemRemove.TabIndex = 430
        Me.btnItemRemove.Text = "&Remove"
        '
        'txtItem
        '
        Me.txtItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtItem.Location = New System.Drawing.Point(10, 62)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(239, 20)
        Me.txtItem.TabIndex = 431
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(10, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 14)
        Me.Label10.TabIndex = 432
        Me.Label10.Text = "Name of item to add:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(10, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 14)
        Me.Label9.TabIndex = 433
        Me.Label9.Text = "Current items:"
        '
        'btnItemRemoveAll
        '
        Me.btnItemRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemoveAll.Location = New System.Drawing.Point(259, 146)
        Me.btnItemRemoveAll.Name = "btnItemRemoveAll"
        Me.btnItemRemoveAll.Size = New System.Drawing.Size(75, 23)
        Me.btnItemRemoveAll.TabIndex = 434
        Me.btnItemRemoveAll.Text = "R&emove All"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(259, 265)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 435
        Me.btnClose.Text = "&Close"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(10, 309)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 32)
        Me.Label1.TabIndex = 436
        Me.Label1.Text = "Specify the status which signifies the work order's closure:"
        '
        'lstClosureStatus
        '
        Me.lstClosureStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstClosureStatus.Location = New System.Drawing.Point(10, 346)
        Me.lstClosureStatus.MaxDropDownItems = 20
        Me.lstClosureStatus.Name = "lstClosureStatus"
        Me.lstClosureStatus.Size = New System.Drawing.Size(238, 21)
        Me.lstClosureStatus.TabIndex = 437
        '
        'lstDefaultStatus
        '
        Me.lstDefaultStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDefaultStatus.Location = New System.Drawing.Point(10, 416)
        Me.lstDefaultStatus.MaxDropDownItems = 20
        Me.lstDefaultStatus.Name = "lstDefaultStatus"
        Me.lstDefaultStatus.Size = New System.Drawing.Size(238, 21)
        Me.lstDefaultStatus.TabIndex = 439
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(10, 394)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 17)
        Me.Label2.TabIndex = 438
        Me.Label2.Text = "Specify the default status:"
        '
        'frmCollectionManagement
        '
        Me.AcceptButton = Me.btnClose
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(344, 299)
        Me.Controls.Add(Me.lstDefaultStatus)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstClosureStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.btnItemAdd)
        Me.Controls.Add(Me.btnItemRemove)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnItemRemoveAll)
        Me.Controls.Add(Me.lblDescription)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCollectionManagement"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Collection Management"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
