Partial Class frmUserDefinedFieldAddEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserDefinedFieldAddEdit))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtFieldName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFieldDataType = New System.Windows.Forms.ComboBox
        Me.btnListItemRemoveAll = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtListItem = New System.Windows.Forms.TextBox
        Me.btnListItemRemove = New System.Windows.Forms.Button
        Me.btnListItemAdd = New System.Windows.Forms.Button
        Me.lstListItems = New FendeTix.ListViewDoubleBuffered
        Me.colListItems = New System.Windows.Forms.ColumnHeader
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.DockControl1 = New TD.SandDock.DockControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstObjectType = New System.Windows.Forms.ComboBox
        Me.tbGeneral = New TD.SandDock.DockControl
        Me.pnlNotes = New System.Windows.Forms.Panel
        Me.pnlNotesSub = New System.Windows.Forms.Panel
        Me.FieldEditorControl = New FendeTix.FieldEditorControl
        Me.DraderelRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel1.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
        Me.rightSandDock.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        Me.pnlNotes.SuspendLayout()
        Me.pnlNotesSub.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(54, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(286, 39)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Specify the name of the custom field and then its data type.  There are a number " & _
            "of different data types, including text, number, and date/time."
        '
        'txtFieldName
        '
        Me.txtFieldName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldName.Location = New System.Drawing.Point(114, 12)
        Me.txtFieldName.Name = "txtFieldName"
        Me.txtFieldName.Size = New System.Drawing.Size(210, 21)
        Me.txtFieldName.TabIndex = 405
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(11, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 15)
        Me.Label16.TabIndex = 406
        Me.Label16.Text = "Field Name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 15)
        Me.Label2.TabIndex = 408
        Me.Label2.Text = "Field Data Type:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFieldDataType
        '
        Me.txtFieldDataType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFieldDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtFieldDataType.Items.AddRange(New Object() {"Text", "List", "Number", "Currency", "Date/Time", "Knowledge Base Lookup", "User Lookup", "Asset Lookup", "Department Lookup", "Location Lookup", "Product Lookup", "Company Lookup"})
        Me.txtFieldDataType.Location = New System.Drawing.Point(114, 71)
        Me.txtFieldDataType.MaxDropDownItems = 20
        Me.txtFieldDataType.Name = "txtFieldDataType"
        Me.txtFieldDataType.Size = New System.Drawing.Size(210, 21)
        Me.txtFieldDataType.TabIndex = 409
        '
        'btnListItemRemoveAll
        '
        Me.btnListItemRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListItemRemoveAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnListItemRemoveAll.Location = New System.Drawing.Point(249, 268)
        Me.btnListItemRemoveAll.Name = "btnListItemRemoveAll"
        Me.btnListItemRemoveAll.Size = New System.Drawing.Size(75, 23)
        Me.btnListItemRemoveAll.TabIndex = 417
        Me.btnListItemRemoveAll.Text = "R&emove All"
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(11, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(227, 16)
        Me.Label9.TabIndex = 416
        Me.Label9.Text = "Current list items:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(11, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(227, 16)
        Me.Label10.TabIndex = 415
        Me.Label10.Text = "Name of list item to add:"
        '
        'txtListItem
        '
        Me.txtListItem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtListItem.Location = New System.Drawing.Point(11, 186)
        Me.txtListItem.Name = "txtListItem"
        Me.txtListItem.Size = New System.Drawing.Size(227, 21)
        Me.txtListItem.TabIndex = 414
        '
        'btnListItemRemove
        '
        Me.btnListItemRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListItemRemove.Enabled = False
        Me.btnListItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnListItemRemove.Location = New System.Drawing.Point(249, 240)
        Me.btnListItemRemove.Name = "btnListItemRemove"
        Me.btnListItemRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnListItemRemove.TabIndex = 413
        Me.btnListItemRemove.Text = "&Remove"
        '
        'btnListItemAdd
        '
        Me.btnListItemAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnListItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnListItemAdd.Location = New System.Drawing.Point(249, 185)
        Me.btnListItemAdd.Name = "btnListItemAdd"
        Me.btnListItemAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnListItemAdd.TabIndex = 412
        Me.btnListItemAdd.Text = "A&dd"
        '
        'lstListItems
        '
        Me.lstListItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstListItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colListItems})
        Me.lstListItems.FullRowSelect = True
        Me.lstListItems.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lstListItems.HideSelection = False
        Me.lstListItems.Location = New System.Drawing.Point(11, 240)
        Me.lstListItems.MultiSelect = False
        Me.lstListItems.Name = "lstListItems"
        Me.lstListItems.Size = New System.Drawing.Size(227, 95)
        Me.lstListItems.TabIndex = 411
        Me.lstListItems.UseCompatibleStateImageBehavior = False
        Me.lstListItems.View = System.Windows.Forms.View.Details
        '
        'colListItems
        '
        Me.colListItems.Text = "List Items"
        Me.colListItems.Width = 200
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.btnCancel)
        Me.DraderelPanel1.Controls.Add(Me.btnOK)
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel1.Location = New System.Drawing.Point(360, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.Green
        Me.DraderelPanel1.Size = New System.Drawing.Size(96, 468)
        Me.DraderelPanel1.TabIndex = 418
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(11, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 415
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 13)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 414
        Me.btnOK.Text = "&OK"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.Black
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 468)
        Me.DraderelPanel2.TabIndex = 0
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel3.Controls.Add(Me.Label1)
        Me.DraderelPanel3.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel3.Controls.Add(Me.rightSandDock)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.Transparent
        Me.DraderelPanel3.Size = New System.Drawing.Size(360, 468)
        Me.DraderelPanel3.TabIndex = 419
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.DockControl1)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(340, 396, New TD.SandDock.DockControl() {Me.DockControl1, Me.tbGeneral}, Me.DockControl1)})
        Me.rightSandDock.Location = New System.Drawing.Point(10, 64)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New FendeTix.MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(340, 396)
        Me.rightSandDock.TabIndex = 918
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.Panel1)
        Me.DockControl1.Guid = New System.Guid("e6bc8e55-8de5-404d-9dfb-8c08e3d90048")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Size = New System.Drawing.Size(340, 348)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 2
        Me.DockControl1.Text = "General"
        Me.DockControl1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lstListItems)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lstObjectType)
        Me.Panel1.Controls.Add(Me.txtFieldName)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtFieldDataType)
        Me.Panel1.Controls.Add(Me.btnListItemRemoveAll)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtListItem)
        Me.Panel1.Controls.Add(Me.btnListItemRemove)
        Me.Panel1.Controls.Add(Me.btnListItemAdd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 346)
        Me.Panel1.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(11, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 419
        Me.Label4.Text = "Applies to:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(313, 32)
        Me.Label3.TabIndex = 418
        Me.Label3.Text = "To add a list item option to this user-defined field, enter it into the text box " & _
            "below, then click Add."
        '
        'lstObjectType
        '
        Me.lstObjectType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstObjectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstObjectType.Items.AddRange(New Object() {"Work Orders", "Users", "Companies", "Knowledge Base", "Assets"})
        Me.lstObjectType.Location = New System.Drawing.Point(114, 40)
        Me.lstObjectType.Name = "lstObjectType"
        Me.lstObjectType.Size = New System.Drawing.Size(210, 21)
        Me.lstObjectType.TabIndex = 420
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.pnlNotes)
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(340, 348)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Advanced"
        '
        'pnlNotes
        '
        Me.pnlNotes.Controls.Add(Me.pnlNotesSub)
        Me.pnlNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotes.Location = New System.Drawing.Point(1, 1)
        Me.pnlNotes.Name = "pnlNotes"
        Me.pnlNotes.Size = New System.Drawing.Size(338, 346)
        Me.pnlNotes.TabIndex = 2
        '
        'pnlNotesSub
        '
        Me.pnlNotesSub.Controls.Add(Me.FieldEditorControl)
        Me.pnlNotesSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNotesSub.Location = New System.Drawing.Point(0, 0)
        Me.pnlNotesSub.Name = "pnlNotesSub"
        Me.pnlNotesSub.Padding = New System.Windows.Forms.Padding(5)
        Me.pnlNotesSub.Size = New System.Drawing.Size(338, 346)
        Me.pnlNotesSub.TabIndex = 1
        '
        'FieldEditorControl
        '
        Me.FieldEditorControl.CurrentFieldDefinitionProperties = CType(resources.GetObject("FieldEditorControl.CurrentFieldDefinitionProperties"), System.Collections.ArrayList)
        Me.FieldEditorControl.CurrentObjectType = FendeTix.TheObjectType.WorkOrder
        Me.FieldEditorControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FieldEditorControl.Location = New System.Drawing.Point(5, 5)
        Me.FieldEditorControl.Name = "FieldEditorControl"
        Me.FieldEditorControl.Size = New System.Drawing.Size(328, 336)
        Me.FieldEditorControl.TabIndex = 0
        '
        'DraderelRenderer1
        '
        Me.DraderelRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.DraderelRenderer1.CurrentRenderer = New FendeTix.MagnoRenderer.CustomRenderer
        '
        'frmUserDefinedFieldAddEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(456, 468)
        Me.Controls.Add(Me.DraderelPanel3)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserDefinedFieldAddEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add/Edit User-defined Field"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.rightSandDock.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.tbGeneral.ResumeLayout(False)
        Me.pnlNotes.ResumeLayout(False)
        Me.pnlNotesSub.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents colListItems As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnListItemRemoveAll As System.Windows.Forms.Button
    Friend WithEvents txtListItem As System.Windows.Forms.TextBox
    Friend WithEvents btnListItemRemove As System.Windows.Forms.Button
    Friend WithEvents btnListItemAdd As System.Windows.Forms.Button
    Friend WithEvents lstListItems As ListViewDoubleBuffered
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFieldName As System.Windows.Forms.TextBox
    Friend WithEvents txtFieldDataType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lstObjectType As System.Windows.Forms.ComboBox
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents DockControl1 As TD.SandDock.DockControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents pnlNotesSub As System.Windows.Forms.Panel
    Friend WithEvents FieldEditorControl As FieldEditorControl
    Friend WithEvents DraderelRenderer1 As MagnoRenderer
End Class
