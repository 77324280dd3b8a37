<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigMenus
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents colItem As System.Windows.Forms.ColumnHeader
    Friend WithEvents lstItems As FendeTix.ListViewDoubleBuffered
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRecentItems As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxEntries As System.Windows.Forms.Label
    Friend WithEvents chkEnableRecentItems As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSendTo As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSendTo As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkEnableSendTo = New System.Windows.Forms.CheckBox
        Me.pnlSendTo = New System.Windows.Forms.Panel
        Me.btnRemove = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.lstItems = New FendeTix.ListViewDoubleBuffered
        Me.colItem = New System.Windows.Forms.ColumnHeader
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtRecentItems = New System.Windows.Forms.TextBox
        Me.lblMaxEntries = New System.Windows.Forms.Label
        Me.chkEnableRecentItems = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.pnlSendTo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(257, 363)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(161, 363)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkEnableSendTo)
        Me.GroupBox1.Controls.Add(Me.pnlSendTo)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 265)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Send To Menu"
        '
        'chkEnableSendTo
        '
        Me.chkEnableSendTo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableSendTo.Location = New System.Drawing.Point(10, 20)
        Me.chkEnableSendTo.Name = "chkEnableSendTo"
        Me.chkEnableSendTo.Size = New System.Drawing.Size(304, 22)
        Me.chkEnableSendTo.TabIndex = 4
        Me.chkEnableSendTo.Text = "Enable Send To menu"
        '
        'pnlSendTo
        '
        Me.pnlSendTo.Controls.Add(Me.btnRemove)
        Me.pnlSendTo.Controls.Add(Me.btnAdd)
        Me.pnlSendTo.Controls.Add(Me.lstItems)
        Me.pnlSendTo.Enabled = False
        Me.pnlSendTo.Location = New System.Drawing.Point(2, 38)
        Me.pnlSendTo.Name = "pnlSendTo"
        Me.pnlSendTo.Size = New System.Drawing.Size(336, 224)
        Me.pnlSendTo.TabIndex = 5
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(89, 195)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.TabIndex = 2
        Me.btnRemove.Text = "&Remove"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(8, 195)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colItem})
        Me.lstItems.FullRowSelect = True
        Me.lstItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstItems.HideSelection = False
        Me.lstItems.Location = New System.Drawing.Point(8, 9)
        Me.lstItems.MultiSelect = False
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(318, 178)
        Me.lstItems.TabIndex = 0
        Me.lstItems.View = System.Windows.Forms.View.Details
        '
        'colItem
        '
        Me.colItem.Text = "Path"
        Me.colItem.Width = 300
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtRecentItems)
        Me.GroupBox2.Controls.Add(Me.lblMaxEntries)
        Me.GroupBox2.Controls.Add(Me.chkEnableRecentItems)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(8, 275)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(340, 78)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Recent Items Menu"
        '
        'txtRecentItems
        '
        Me.txtRecentItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRecentItems.Enabled = False
        Me.txtRecentItems.Location = New System.Drawing.Point(259, 44)
        Me.txtRecentItems.Name = "txtRecentItems"
        Me.txtRecentItems.Size = New System.Drawing.Size(72, 20)
        Me.txtRecentItems.TabIndex = 10
        Me.txtRecentItems.Text = "4"
        Me.txtRecentItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMaxEntries
        '
        Me.lblMaxEntries.Enabled = False
        Me.lblMaxEntries.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMaxEntries.Location = New System.Drawing.Point(10, 47)
        Me.lblMaxEntries.Name = "lblMaxEntries"
        Me.lblMaxEntries.Size = New System.Drawing.Size(116, 15)
        Me.lblMaxEntries.TabIndex = 9
        Me.lblMaxEntries.Text = "Maximum Entries:"
        Me.lblMaxEntries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkEnableRecentItems
        '
        Me.chkEnableRecentItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableRecentItems.Location = New System.Drawing.Point(10, 20)
        Me.chkEnableRecentItems.Name = "chkEnableRecentItems"
        Me.chkEnableRecentItems.Size = New System.Drawing.Size(186, 22)
        Me.chkEnableRecentItems.TabIndex = 8
        Me.chkEnableRecentItems.Text = "Enable Recent Work Orders &menu"
        '
        'frmConfigMenus
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(356, 395)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfigMenus"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Configure Send To and Recent Items Menus"
        Me.GroupBox1.ResumeLayout(False)
        Me.pnlSendTo.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
