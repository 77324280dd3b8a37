<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MagnoControlListDropDown
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MagnoControlVerticalSeperator2 = New ctrlVerticalSeparator
        Me.lblRight = New System.Windows.Forms.Label
        Me.MagnoControlLabel = New FendeTix.MagnoControlLabel
        Me.MagnoPanel1 = New MagnoPanel
        Me.Panel1.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.MagnoControlVerticalSeperator2)
        Me.Panel1.Controls.Add(Me.lblRight)
        Me.Panel1.Controls.Add(Me.MagnoControlLabel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.DockPadding.All = 1
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(771, 21)
        Me.Panel1.TabIndex = 0
        '
        'MagnoControlVerticalSeperator2
        '
        Me.MagnoControlVerticalSeperator2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoControlVerticalSeperator2.Location = New System.Drawing.Point(742, 1)
        Me.MagnoControlVerticalSeperator2.Name = "MagnoControlVerticalSeperator2"
        Me.MagnoControlVerticalSeperator2.Size = New System.Drawing.Size(2, 19)
        Me.MagnoControlVerticalSeperator2.TabIndex = 14
        '
        'lblRight
        '
        Me.lblRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblRight.Font = New System.Drawing.Font("Marlett", 7.0!)
        Me.lblRight.Location = New System.Drawing.Point(744, 1)
        Me.lblRight.Name = "lblRight"
        Me.lblRight.Size = New System.Drawing.Size(26, 19)
        Me.lblRight.TabIndex = 12
        Me.lblRight.Text = "6"
        Me.lblRight.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MagnoControlLabel
        '
        Me.MagnoControlLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MagnoControlLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoControlLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoControlLabel.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.MagnoControlLabel.LabelText = "Contains"
        Me.MagnoControlLabel.Location = New System.Drawing.Point(1, 1)
        Me.MagnoControlLabel.Name = "MagnoControlLabel"
        Me.MagnoControlLabel.Size = New System.Drawing.Size(769, 19)
        Me.MagnoControlLabel.TabIndex = 10
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.MagnoPanel1.Controls.Add(Me.Panel1)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.DockPadding.All = 1
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.None
        Me.MagnoPanel1.Size = New System.Drawing.Size(773, 23)
        Me.MagnoPanel1.TabIndex = 1
        '
        'MagnoControlListDropDown
        '
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Name = "MagnoControlListDropDown"
        Me.Size = New System.Drawing.Size(773, 23)
        Me.Panel1.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblRight As System.Windows.Forms.Label
    Friend WithEvents MagnoControlLabel As FendeTix.MagnoControlLabel
    Friend WithEvents MagnoControlVerticalSeperator2 As ctrlVerticalSeparator
    Friend WithEvents MagnoPanel1 As MagnoPanel

End Class
