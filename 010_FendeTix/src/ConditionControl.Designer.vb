<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConditionControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lstFields As System.Windows.Forms.ComboBox
    Friend WithEvents lstOperator As System.Windows.Forms.ComboBox
    Friend WithEvents FieldControl As FendeTix.FieldControl
    Friend WithEvents btnAdd As System.Windows.Forms.PictureBox
    Friend WithEvents btnRemove As System.Windows.Forms.PictureBox
    Friend WithEvents imgAdd As System.Windows.Forms.PictureBox
    Friend WithEvents imgRemove As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ConditionControl))
        Me.lstOperator = New System.Windows.Forms.ComboBox
        Me.lstFields = New System.Windows.Forms.ComboBox
        Me.FieldControl = New FendeTix.FieldControl
        Me.btnAdd = New System.Windows.Forms.PictureBox
        Me.btnRemove = New System.Windows.Forms.PictureBox
        Me.imgAdd = New System.Windows.Forms.PictureBox
        Me.imgRemove = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'lstOperator
        '
        Me.lstOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstOperator.Location = New System.Drawing.Point(146, 5)
        Me.lstOperator.Name = "lstOperator"
        Me.lstOperator.Size = New System.Drawing.Size(137, 21)
        Me.lstOperator.TabIndex = 42
        '
        'lstFields
        '
        Me.lstFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstFields.Location = New System.Drawing.Point(6, 5)
        Me.lstFields.MaxDropDownItems = 100
        Me.lstFields.Name = "lstFields"
        Me.lstFields.Size = New System.Drawing.Size(132, 21)
        Me.lstFields.TabIndex = 41
        '
        'FieldControl
        '
        Me.FieldControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldControl.CurrentControlValue = Nothing
        Me.FieldControl.CurrentFieldDefinition = Nothing
        Me.FieldControl.Location = New System.Drawing.Point(291, 5)
        Me.FieldControl.ModifiableDropDown = True
        Me.FieldControl.Name = "FieldControl"
        Me.FieldControl.ShowLabel = False
        Me.FieldControl.ShowLabelOnSide = False
        Me.FieldControl.ShowRelatedCommands = False
        Me.FieldControl.Size = New System.Drawing.Size(313, 22)
        Me.FieldControl.TabIndex = 40
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(639, 9)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(16, 16)
        Me.btnAdd.TabIndex = 38
        Me.btnAdd.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Add another condition...")
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemove.Enabled = False
        Me.btnRemove.Image = CType(resources.GetObject("btnRemove.Image"), System.Drawing.Image)
        Me.btnRemove.Location = New System.Drawing.Point(616, 9)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(16, 16)
        Me.btnRemove.TabIndex = 36
        Me.btnRemove.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnRemove, "Remove this condition...")
        '
        'imgAdd
        '
        Me.imgAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.imgAdd.Image = CType(resources.GetObject("imgAdd.Image"), System.Drawing.Image)
        Me.imgAdd.Location = New System.Drawing.Point(320, 7)
        Me.imgAdd.Name = "imgAdd"
        Me.imgAdd.Size = New System.Drawing.Size(16, 16)
        Me.imgAdd.TabIndex = 44
        Me.imgAdd.TabStop = False
        Me.imgAdd.Visible = False
        '
        'imgRemove
        '
        Me.imgRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgRemove.Enabled = False
        Me.imgRemove.Image = CType(resources.GetObject("imgRemove.Image"), System.Drawing.Image)
        Me.imgRemove.Location = New System.Drawing.Point(297, 7)
        Me.imgRemove.Name = "imgRemove"
        Me.imgRemove.Size = New System.Drawing.Size(16, 16)
        Me.imgRemove.TabIndex = 43
        Me.imgRemove.TabStop = False
        Me.imgRemove.Visible = False
        '
        'ConditionControl
        '
        Me.Controls.Add(Me.imgAdd)
        Me.Controls.Add(Me.imgRemove)
        Me.Controls.Add(Me.FieldControl)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.lstOperator)
        Me.Controls.Add(Me.lstFields)
        Me.Controls.Add(Me.btnRemove)
        Me.DockPadding.All = 5
        Me.Name = "ConditionControl"
        Me.Size = New System.Drawing.Size(660, 30)
        Me.ResumeLayout(False)

    End Sub

End Class
