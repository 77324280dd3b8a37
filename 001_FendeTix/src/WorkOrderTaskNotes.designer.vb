<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkOrderTaskNotes
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkOrderTaskNotes))
        Me.lstImages = New System.Windows.Forms.ImageList(Me.components)
        Me.btnItemEdit = New FendeTix.DraderelButton()
        Me.btnItemAdd = New FendeTix.DraderelButton()
        Me.btnItemRemove = New FendeTix.DraderelButton()
        Me.lstItems = New FendeTix.MagnoListBox()
        Me.SuspendLayout()
        '
        'lstImages
        '
        Me.lstImages.ImageStream = CType(resources.GetObject("lstImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.lstImages.TransparentColor = System.Drawing.Color.Transparent
        Me.lstImages.Images.SetKeyName(0, "mail.png")
        '
        'btnItemEdit
        '
        Me.btnItemEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemEdit.DropDown = False
        Me.btnItemEdit.DropDownContextMenu = Nothing
        Me.btnItemEdit.Enabled = False
        Me.btnItemEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemEdit.Location = New System.Drawing.Point(671, 39)
        Me.btnItemEdit.Name = "btnItemEdit"
        Me.btnItemEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnItemEdit.TabIndex = 6
        Me.btnItemEdit.Text = "Ed&it"
        '
        'btnItemAdd
        '
        Me.btnItemAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemAdd.DropDown = False
        Me.btnItemAdd.DropDownContextMenu = Nothing
        Me.btnItemAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemAdd.Location = New System.Drawing.Point(671, 8)
        Me.btnItemAdd.Name = "btnItemAdd"
        Me.btnItemAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnItemAdd.TabIndex = 5
        Me.btnItemAdd.Text = "A&dd"
        '
        'btnItemRemove
        '
        Me.btnItemRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemRemove.DropDown = False
        Me.btnItemRemove.DropDownContextMenu = Nothing
        Me.btnItemRemove.Enabled = False
        Me.btnItemRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItemRemove.Location = New System.Drawing.Point(671, 70)
        Me.btnItemRemove.Name = "btnItemRemove"
        Me.btnItemRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnItemRemove.TabIndex = 7
        Me.btnItemRemove.Text = "Re&move"
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstItems.Image = CType(resources.GetObject("lstItems.Image"), System.Drawing.Image)
        Me.lstItems.ListBoxType = FendeTix.MagnoListBoxType.WorkOrderItems
        Me.lstItems.Location = New System.Drawing.Point(8, 8)
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(657, 160)
        Me.lstItems.TabIndex = 0
        Me.lstItems.UseRendering = True
        '
        'WorkOrderTaskNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.btnItemEdit)
        Me.Controls.Add(Me.btnItemAdd)
        Me.Controls.Add(Me.btnItemRemove)
        Me.Name = "WorkOrderTaskNotes"
        Me.Size = New System.Drawing.Size(753, 180)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstImages As System.Windows.Forms.ImageList
    Friend WithEvents btnItemEdit As FendeTix.DraderelButton
    Friend WithEvents btnItemAdd As FendeTix.DraderelButton
    Friend WithEvents btnItemRemove As FendeTix.DraderelButton
    Friend WithEvents lstItems As FendeTix.MagnoListBox

End Class
