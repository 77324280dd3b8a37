Partial Class frmStatusesAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents colListItems As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lstStatus As System.Windows.Forms.ListView
    Friend WithEvents btnStatusAdd As System.Windows.Forms.Button
    Friend WithEvents btnStatusRemove As System.Windows.Forms.Button
    Friend WithEvents txtSatus As System.Windows.Forms.TextBox
    Friend WithEvents btnStatusRemoveAll As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstStatus = New System.Windows.Forms.ListView
        Me.colListItems = New System.Windows.Forms.ColumnHeader
        Me.btnStatusAdd = New System.Windows.Forms.Button
        Me.btnStatusRemove = New System.Windows.Forms.Button
        Me.txtSatus = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnStatusRemoveAll = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(10, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(377, 21)
        Me.Label3.TabIndex = 426
        Me.Label3.Text = "To add a work order status, enter it into the text box below, and then click Add." & _
        ""
        '
        'lstStatus
        '
        Me.lstStatus.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colListItems})
        Me.lstStatus.FullRowSelect = True
        Me.lstStatus.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstStatus.HideSelection = False
        Me.lstStatus.Location = New System.Drawing.Point(10, 116)
        Me.lstStatus.MultiSelect = False
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.Size = New System.Drawing.Size(291, 182)
        Me.lstStatus.TabIndex = 419
        Me.lstStatus.View = System.Windows.Forms.View.Details
        '
        'colListItems
        '
        Me.colListItems.Text = "List Items"
        Me.colListItems.Width = 200
        '
        'btnStatusAdd
        '
        Me.btnStatusAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStatusAdd.Location = New System.Drawing.Point(315, 61)
        Me.btnStatusAdd.Name = "btnStatusAdd"
        Me.btnStatusAdd.TabIndex = 420
        Me.btnStatusAdd.Text = "A&dd"
        '
        'btnStatusRemove
        '
        Me.btnStatusRemove.Enabled = False
        Me.btnStatusRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStatusRemove.Location = New System.Drawing.Point(315, 116)
        Me.btnStatusRemove.Name = "btnStatusRemove"
        Me.btnStatusRemove.TabIndex = 421
        Me.btnStatusRemove.Text = "&Remove"
        '
        'txtSatus
        '
        Me.txtSatus.Location = New System.Drawing.Point(10, 62)
        Me.txtSatus.Name = "txtSatus"
        Me.txtSatus.Size = New System.Drawing.Size(291, 20)
        Me.txtSatus.TabIndex = 422
        Me.txtSatus.Text = ""
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(10, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 16)
        Me.Label10.TabIndex = 423
        Me.Label10.Text = "Name of status to add:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(10, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(225, 16)
        Me.Label9.TabIndex = 424
        Me.Label9.Text = "Current work order statuses:"
        '
        'btnStatusRemoveAll
        '
        Me.btnStatusRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStatusRemoveAll.Location = New System.Drawing.Point(315, 146)
        Me.btnStatusRemoveAll.Name = "btnStatusRemoveAll"
        Me.btnStatusRemoveAll.TabIndex = 425
        Me.btnStatusRemoveAll.Text = "R&emove All"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(315, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 427
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(235, 310)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 428
        Me.btnOK.Text = "&OK"
        '
        'frmStatusesAddEdit
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(405, 346)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.btnStatusAdd)
        Me.Controls.Add(Me.btnStatusRemove)
        Me.Controls.Add(Me.txtSatus)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnStatusRemoveAll)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatusesAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add/Edit Work Order Statuses"
        Me.ResumeLayout(False)

    End Sub

End Class
