Option Strict On
Partial Class ctrlUserDefinedFieldsList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents lstItems As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblText = New System.Windows.Forms.Label
        Me.lstItems = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(0, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(92, 30)
        Me.lblText.TabIndex = 906
        Me.lblText.Text = "[Label]:"
        Me.lblText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstItems
        '
        Me.lstItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstItems.Location = New System.Drawing.Point(97, 5)
        Me.lstItems.MaxDropDownItems = 15
        Me.lstItems.Name = "lstItems"
        Me.lstItems.Size = New System.Drawing.Size(125, 21)
        Me.lstItems.TabIndex = 908
        '
        'ctrlUserDefinedFieldsList
        '
        Me.Controls.Add(Me.lstItems)
        Me.Controls.Add(Me.lblText)
        Me.Name = "ctrlUserDefinedFieldsList"
        Me.Size = New System.Drawing.Size(223, 30)
        Me.ResumeLayout(False)

    End Sub

End Class
